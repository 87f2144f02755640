' Edits skin animations, where each animation is a named, ordered list of image IDs with a
' per-frame offset. The animations are kept in a Hashtable keyed by the animation name.
' lstAnimationID lists the names, lstImage the available images, and lstAnimationImage the frames
' of the animation whose name is in oldName. saveSetting copies that frame list back into the
' table entry before another animation is shown or the dialog closes. Adding, deleting and nudging
' frames edit the entry's arrays directly, then refill the frame list so the owner-drawn rows show
' the new offsets, stored with Y growing downward and shown with Y negated.
Namespace SkinMaker
Public Class frmAnimation

    ''' <summary>
    ''' Keyed by animation name; every add and rename keeps the key equal to the entry's
    ''' AnimationName, so a lookup by the text of a lstAnimationID row finds its entry.
    ''' </summary>
    Public hasAnime As New Collections.Hashtable
    Public SkinImg As New Collections.Hashtable
    ''' <summary>
    ''' Name of the animation whose frames lstAnimationImage shows; an empty string means none is
    ''' shown, and the handlers that edit frames check for it before touching the table.
    ''' </summary>
    Public oldName As String = ""
    Public oldIndex As Integer

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' The frame order of the shown animation reaches the table only through saveSetting, so it
        ' runs before the dialog closes.
        saveSetting()

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub mnuAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAdd.Click
        lstAnimeAdd()
    End Sub

    Private Sub btnAddLayer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddLayer.Click
        lstAnimeAdd()
    End Sub

    ''' <summary>
    ''' Asks for a name, refuses a duplicate, then adds both a list row and a table entry with no
    ''' frames yet.
    ''' </summary>
    Private Sub lstAnimeAdd()
        Dim fnm As frmName = New frmName
        Dim anm As SkinAnimation
        fnm.ShowDialog()
        If fnm.DialogResult = Windows.Forms.DialogResult.Cancel Then Exit Sub

        If chkExisting(fnm.txtLayerName.Text) = False Then
            MsgBox("そのIDは既存です" & vbNewLine & "追加は取り消されました")
            Exit Sub
        End If

        lstAnimationID.Items.Add(fnm.txtLayerName.Text)
        anm = New SkinAnimation
        anm.AnimationName = fnm.txtLayerName.Text
        hasAnime.Add(fnm.txtLayerName.Text, anm)
        ' Selecting the new row raises SelectedIndexChanged, which saves the previous animation's
        ' frames and shows the new, empty one.
        lstAnimationID.SelectedIndex = lstAnimationID.Items.Count - 1
    End Sub


    ''' <summary>
    ''' Renames the selected animation; the table entry keeps its frames and offsets and is only
    ''' re-keyed.
    ''' </summary>
    Private Sub mnuChn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuChn.Click
        Dim fnm As frmName = New frmName
        Dim chgIndex = lstAnimationID.SelectedIndex
        If chgIndex = -1 Then Exit Sub
        Dim chgName = lstAnimationID.Items(lstAnimationID.SelectedIndex)

        fnm.txtLayerName.Text = lstAnimationID.Items(chgIndex)
        fnm.ShowDialog()
        If fnm.DialogResult = Windows.Forms.DialogResult.Cancel Then Exit Sub

        ' The check also compares against the entry being renamed, so keeping the current name is
        ' refused as a duplicate.
        If chkExisting(fnm.txtLayerName.Text) = False Then
            MsgBox("そのIDは既存です" & vbNewLine & "変更は取り消されました")
            Exit Sub
        End If

        ' Hashtable keys cannot change, so the entry is removed under the old name and added again
        ' under the new one.
        Dim anm As SkinAnimation = hasAnime(chgName)
        hasAnime.Remove(chgName)
        anm.AnimationName = fnm.txtLayerName.Text
        hasAnime.Add(fnm.txtLayerName.Text, anm)

        ' oldName must hold the new name before the row is replaced: reselecting the row raises
        ' SelectedIndexChanged, whose saveSetting looks up oldName, and the old key is already
        ' gone from the table.
        oldName = fnm.txtLayerName.Text
        lstAnimationID.Items.RemoveAt(chgIndex)
        lstAnimationID.Items.Insert(chgIndex, fnm.txtLayerName.Text)
        lstAnimationID.SelectedIndex = chgIndex

    End Sub

    Private Sub mnuDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDel.Click
        lstAnimeDel()
    End Sub

    Private Sub lstAnimationID_keydown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstAnimationID.KeyDown
        If e.KeyCode = Keys.Delete Then
            lstAnimeDel()
        End If
    End Sub

    Private Sub lstAnimeDel()
        Dim intYesNo
        Dim delIndex = lstAnimationID.SelectedIndex
        If delIndex = -1 Then Exit Sub

        intYesNo = MsgBox(lstAnimationID.Items(delIndex) & "を消してもよろしいですか", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "確認")
        If intYesNo = vbYes Then
            ' Its frames go while the animation is still in the table, which their handlers read.
            lstAnimationImage.Items.Clear()
            hasAnime.Remove(lstAnimationID.Items(delIndex))
            lstAnimationID.Items.RemoveAt(delIndex)
            ' With no animation shown, saveSetting stops writing into the deleted entry; the first
            ' animation left, if any, is shown.
            oldName = ""
            If lstAnimationID.Items.Count > 0 Then lstAnimationID.SelectedIndex = 0
        Else
            Exit Sub
        End If

    End Sub

    Private Sub btnDeleteLayer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteLayer.Click
        lstAnimeDel()
    End Sub

    ''' <summary>
    ''' Returns True when strCheck is free. It walks the list rows, looks each one up in the table
    ''' and compares its AnimationName, so an empty list returns True.
    ''' </summary>
    Private Function chkExisting(ByVal strCheck As String) As Boolean
        Dim intIdx As Integer = 0
        chkExisting = True
        Dim anm As SkinAnimation

        For intIdx = 0 To lstAnimationID.Items.Count - 1

            anm = hasAnime(lstAnimationID.Items(intIdx))
            If anm.AnimationName = strCheck Then
                chkExisting = False
                Exit For
            End If
        Next
    End Function

    Private Sub lstAnimationID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstAnimationID.SelectedIndexChanged
        If IsNothing(lstAnimationID.SelectedItem) Then Exit Sub
        If lstAnimationID.SelectedIndex = -1 Then Exit Sub

        ' Stores the previous animation's frame list under oldName while lstAnimationImage still
        ' holds it.
        saveSetting()
        ' From here the rows, drawn while the list is refilled, show this animation; the frames
        ' selected were the previous animation's.
        oldName = lstAnimationID.Items(lstAnimationID.SelectedIndex)
        lstAnimationImage.ClearSelected()

        Dim setAnime As SkinAnimation = hasAnime(lstAnimationID.Items(lstAnimationID.SelectedIndex))
        ' setAnimationImageList refills the frame list, and the lines below clear and refill it
        ' again from the same array. The list therefore ends up holding the new animation's IDs in
        ' order, or nothing when the animation has no frames yet.
        setAnimationImageList(setAnime.AnimationImageID)

        setAnime = hasAnime(lstAnimationID.Items(lstAnimationID.SelectedIndex))
        Dim aryAnimationID() As String = setAnime.AnimationImageID
        Dim intIdx As Integer
        lstAnimationImage.Items.Clear()
        If IsNothing(aryAnimationID) = False Then
            For intIdx = 0 To aryAnimationID.Length - 1
                lstAnimationImage.Items.Add(aryAnimationID(intIdx))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Refills the frame list from aryAnimationID and reapplies the previously selected indices.
    ''' Refilling makes the owner-drawn rows redraw with the current offsets. When the array is
    ''' Nothing, the list stays empty and no selection is restored.
    ''' </summary>
    Private Sub setAnimationImageList(ByVal aryAnimationID() As String)
        Dim alnSelect As New ArrayList
        Dim iIndex, i, alnIndex As Integer
        For Each iIndex In lstAnimationImage.SelectedIndices
            alnSelect.Add(iIndex)
        Next
        lstAnimationImage.Items.Clear()

        If IsNothing(aryAnimationID) = False Then
            For i = 0 To aryAnimationID.Length - 1
                lstAnimationImage.Items.Add(aryAnimationID(i))
            Next
            For Each alnIndex In alnSelect
                lstAnimationImage.SelectedIndex = alnIndex
            Next
        End If
    End Sub

    ''' <summary>
    ''' The array is sized from the row count, so 3 rows give bounds 0 to 2 and 0 rows give an upper
    ''' bound of -1, an empty array. Only AnimationImageID is rewritten here; btnAdd and btnDel keep
    ''' MovePoint the same length. The change flag is set even when no animation is shown.
    ''' </summary>
    Public Sub saveSetting()
        If oldName <> "" Then
            Dim anm As SkinAnimation = hasAnime(oldName)
            Dim aryAnimationID(lstAnimationImage.Items.Count - 1) As String
            Dim i As Integer

            For i = 0 To lstAnimationImage.Items.Count - 1
                aryAnimationID(i) = lstAnimationImage.Items(i)
            Next
            anm.AnimationImageID = aryAnimationID
        End If
        SkinSetting.flgChange = True
    End Sub

    Private Sub frmAnimation_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' The table edited in this dialog is handed back to SkinSetting when the form is disposed.
        SkinSetting.hasAnime = hasAnime
        ' Mono only hides the owned preview windows, so they are closed here and the next opening
        ' gets new ones.
        frmAnimationPreview.Close()
        frmAnimationPreviewOption.Close()
    End Sub

    ''' <summary>
    ''' Fills the image list from the keys of SkinSetting.SkinImg and the animation list from the
    ''' table's entries, in the Hashtable's own order.
    ''' </summary>
    Private Sub frmAnimation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim strKey As String

        SkinImg = SkinSetting.SkinImg
        hasAnime = SkinSetting.hasAnime

        lstImage.Items.Clear()
        lstAnimationID.Items.Clear()

        For Each strKey In SkinSetting.SkinImg.Keys
            lstImage.Items.Add(SkinSetting.SkinImg(strKey).Id)
        Next
        For Each strKey In hasAnime.Keys
            lstAnimationID.Items.Add(hasAnime(strKey).AnimationName)
        Next

        ' With no animations, the add dialog opens at once. If the user cancels it or enters a
        ' duplicate, the list is still empty and the dialog closes with Cancel.
        If lstAnimationID.Items.Count = 0 Then
            MsgBox("アニメ情報が未設定なので、一件追加します")
            mnuAdd_Click(New Object, New EventArgs)
        End If

        If lstAnimationID.Items.Count = 0 Then
            Cancel_Button_Click(New Object, New EventArgs)
        Else
            ' This raises SelectedIndexChanged; oldName is still empty at that point, so nothing
            ' is saved before the first animation is shown.
            lstAnimationID.SelectedIndex = 0
        End If

        AnimeToolTip.Active = SkinSetting.mnuToolTip.Checked

        ' Both lists share one drawing routine, which adds a thumbnail to each row.
        AddHandler lstImage.DrawItem, AddressOf lst_DrawItem
        AddHandler lstAnimationImage.DrawItem, AddressOf lst_DrawItem

        ' Under Mono the modal loop disables the forms shown while the dialog loads, so the preview
        ' windows are shown once the loop runs.
        BeginInvoke(New MethodInvoker(AddressOf ShowPreview))
    End Sub

    Private Sub ShowPreview()
        frmAnimationPreview.Show()
        frmAnimationPreview.setInterval(50)
        frmAnimationPreview.Owner = Me
        frmAnimationPreviewOption.Show()
        frmAnimationPreviewOption.Owner = Me
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Frames can only be added while an animation is shown and at least one image is selected.
        If lstImage.SelectedIndex = -1 Or oldName = "" Then Exit Sub
        Dim obj As Object

        For Each obj In lstImage.SelectedItems
            lstAnimationImage.Items.Add(obj)

            Dim anm As SkinAnimation = hasAnime(oldName)
            ' Both arrays grow to the new row count, and the new offset defaults to (0, 0). For
            ' example, 3 frames plus 2 selected images grow the arrays to 4 and then to 5 entries.
            ReDim Preserve anm.AnimationImageID(lstAnimationImage.Items.Count - 1)
            anm.AnimationImageID(lstAnimationImage.Items.Count - 1) = obj
            ReDim Preserve anm.MovePoint(lstAnimationImage.Items.Count - 1)
        Next
    End Sub

    ''' <summary>
    ''' Removes one frame from the shown animation, keeping AnimationImageID and MovePoint in step
    ''' with the rows.
    ''' </summary>
    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Dim delIndex As Integer
        If lstAnimationImage.SelectedIndex = -1 Then Exit Sub
        If lstAnimationImage.SelectedItems.Count <> 1 Then
            MsgBox("ひとつづつしか削除できません")
            Exit Sub
        End If

        Dim i As Integer
        delIndex = lstAnimationImage.SelectedIndex
        lstAnimationImage.Items.RemoveAt(delIndex)

        ' The row is already removed, so Items.Count is the new length. With 4 frames and delIndex
        ' 1, the new arrays have 3 entries taken from old indices 0, 2 and 3.
        Dim aryID(lstAnimationImage.Items.Count - 1) As String
        Dim aryPoint(lstAnimationImage.Items.Count - 1) As Point

        Dim anm As SkinAnimation = hasAnime(oldName)
        For i = 0 To lstAnimationImage.Items.Count - 1
            If i >= delIndex Then
                aryID(i) = anm.AnimationImageID(i + 1)
                aryPoint(i) = anm.MovePoint(i + 1)
            Else
                aryID(i) = anm.AnimationImageID(i)
                aryPoint(i) = anm.MovePoint(i)
            End If
        Next
        anm.AnimationImageID = aryID
        anm.MovePoint = aryPoint
        hasAnime(oldName) = anm
    End Sub


    ''' <summary>
    ''' Draws a row of either list, with the text indented 22 pixels and a 20 by 20 thumbnail to its
    ''' left. Rows of lstAnimationImage also show the frame offset.
    ''' </summary>
    Private Sub lst_DrawItem(ByVal sender As Object, ByVal e As DrawItemEventArgs)
        ' 項目がの背景を描画する
        e.DrawBackground()

        Dim lst As ListBox = CType(sender, ListBox)

        ' 描画する項目のテキストを取得
        Dim str As String

        If e.Index > -1 Then
            str = lst.Items(e.Index).ToString()
        Else
            str = lst.Text
        End If

        If e.Index <> -1 Then

            ' テキストを描画するためのBrushとフォントを作成
            Dim fnt As Font = CType(lstAnimationID.Font.Clone(), Font)
            Dim bru As Brush = New SolidBrush(e.ForeColor)

            ' フォントの高さがItemHeightに収まるか調整する
            Dim hgt As Single = (e.Bounds.Height - e.Graphics.MeasureString(str, fnt).Height) / 2

            If lst.Name = "lstAnimationImage" Then
                ' Shades every other block of ten rows. For index 12, 12 / 10 is 1.2, Int gives 1,
                ' and 1 Mod 2 is 1, so rows 10 to 19 and 30 to 39 are shaded.
                If Int(Int(e.Index / 10) Mod 2) = 1 Then
                    e.Graphics.FillRectangle(Brushes.PowderBlue, e.Bounds)
                End If
                ' テキストを描画する
                Dim anm As SkinAnimation = hasAnime(oldName)
                Dim pntMove As Point = New Point(0, 0)
                ' A row may be drawn while MovePoint is shorter than the list, so a missing offset
                ' is shown as (0, 0).
                If anm.MovePoint.Length > e.Index Then
                    pntMove = anm.MovePoint(e.Index)
                End If
                ' Y is shown negated, so a stored Y of -5 appears as 5.
                e.Graphics.DrawString(str & "( " & pntMove.X & " , " & (-1 * pntMove.Y) & " )", fnt, bru, e.Bounds.X + 22, e.Bounds.Y + hgt)
            Else
                ' テキストを描画する
                e.Graphics.DrawString(str, fnt, bru, e.Bounds.X + 22, e.Bounds.Y + hgt)
            End If

            ' Any exception while fetching or scaling the image is swallowed, so the row keeps its
            ' text without a thumbnail.
            Try
                Dim bmpOriginal As New System.Drawing.Bitmap(1, 1)
                ' The empty name and the three reserved names are not looked up, so they keep the
                ' 1 by 1 placeholder bitmap.
                If str <> "" And str <> "時刻" And str <> "日付" And str <> "曜日" Then
                    bmpOriginal = SkinSetting.SkinImg(str).Obj
                End If

                Dim bmpNew As New System.Drawing.Bitmap(20, 20)
                Dim grp As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(bmpNew)
                ' The smaller of the two ratios fits the whole image in 20 by 20. A 40 by 10 image
                ' gives 0.5 and 2, keeps 0.5, and is drawn 20 by 5.
                Dim ratio As Double = 20 / bmpOriginal.Width

                If ratio > (20 / bmpOriginal.Height) Then
                    ratio = 20 / bmpOriginal.Height
                End If

                grp.DrawImage(bmpOriginal, 0, 0, CInt(bmpOriginal.Width * ratio), CInt(bmpOriginal.Height * ratio))
                ' The scaled width is centred on x = 10. A 10 by 40 image scaled by 0.5 is 5 wide
                ' and is placed at CInt(7.5), which is 8.
                e.Graphics.DrawImageUnscaled(bmpNew, CInt(10 - bmpOriginal.Width * ratio / 2), e.Bounds.Y, 20, 20)
                grp.Dispose()
                bmpNew.Dispose()

            Catch ex As Exception

            End Try
            fnt.Dispose()
            bru.Dispose()
        End If

        ' フォーカスがある項目ならば、フォーカス枠を描画する
        e.DrawFocusRectangle()

    End Sub

    ''' <summary>
    ''' Images wider or taller than 200 pixels are zoomed to fit the preview box; smaller ones are
    ''' shown at their own size.
    ''' </summary>
    Private Sub lstImage_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstImage.SelectedIndexChanged
        If IsNothing(lstImage.SelectedItem) Then Exit Sub
        Dim img As Bitmap = SkinSetting.SkinImg(lstImage.Items(lstImage.SelectedIndex)).Obj
        If IsNothing(img) = False Then
            If img.Width > 200 Or img.Height > 200 Then
                picImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
            Else
                picImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
            End If
        End If
        picImage.Image = img
    End Sub

    ''' <summary>
    ''' Moves every selected frame left by 1, or by 10 while Ctrl is held. Arrays are reference
    ''' types, so movePoint is the entry's own array and the change is made in place.
    ''' </summary>
    Private Sub btnAllLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAllLeft.Click
        If oldName = "" Then Exit Sub
        Dim anm As SkinAnimation = hasAnime(oldName)
        Dim movePoint() As Point = anm.MovePoint
        Dim intIndex As Integer

        For Each intIndex In lstAnimationImage.SelectedIndices
            If (Control.ModifierKeys And Keys.Control) = Keys.Control Then
                movePoint(intIndex).X = movePoint(intIndex).X - 10
            Else
                movePoint(intIndex).X = movePoint(intIndex).X - 1
            End If

        Next
        anm.MovePoint = movePoint
        PointRestatement(lstAnimationImage.SelectedIndex)
    End Sub

    Private Sub btnAllRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAllRight.Click
        If oldName = "" Then Exit Sub
        Dim anm As SkinAnimation = hasAnime(oldName)
        Dim movePoint() As Point = anm.MovePoint
        Dim intIndex As Integer

        For Each intIndex In lstAnimationImage.SelectedIndices
            If (Control.ModifierKeys And Keys.Control) = Keys.Control Then
                movePoint(intIndex).X = movePoint(intIndex).X + 10
            Else
                movePoint(intIndex).X = movePoint(intIndex).X + 1
            End If

        Next
        anm.MovePoint = movePoint
        PointRestatement(lstAnimationImage.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Up lowers the stored Y because stored Y grows downward, so the shown value rises.
    ''' </summary>
    Private Sub btnAllUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAllUp.Click
        If oldName = "" Then Exit Sub
        Dim anm As SkinAnimation = hasAnime(oldName)
        Dim movePoint() As Point = anm.MovePoint
        Dim intIndex As Integer

        For Each intIndex In lstAnimationImage.SelectedIndices
            If (Control.ModifierKeys And Keys.Control) = Keys.Control Then
                movePoint(intIndex).Y = movePoint(intIndex).Y - 10
            Else
                movePoint(intIndex).Y = movePoint(intIndex).Y - 1
            End If

        Next
        anm.MovePoint = movePoint
        PointRestatement(lstAnimationImage.SelectedIndex)
    End Sub

    Private Sub btnAllDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAllDown.Click
        If oldName = "" Then Exit Sub
        Dim anm As SkinAnimation = hasAnime(oldName)
        Dim movePoint() As Point = anm.MovePoint
        Dim intIndex As Integer

        For Each intIndex In lstAnimationImage.SelectedIndices
            If (Control.ModifierKeys And Keys.Control) = Keys.Control Then
                movePoint(intIndex).Y = movePoint(intIndex).Y + 10
            Else
                movePoint(intIndex).Y = movePoint(intIndex).Y + 1
            End If

        Next
        anm.MovePoint = movePoint
        PointRestatement(lstAnimationImage.SelectedIndex)
    End Sub

    ''' <summary>
    ''' The argument is not read. The frame list is refilled from the shown entry so the rows redraw
    ''' with the new offsets.
    ''' </summary>
    Private Sub PointRestatement(ByVal intIndex As Integer)
        Dim anm As SkinAnimation = hasAnime(oldName)
        setAnimationImageList(anm.AnimationImageID)
    End Sub

    Private Sub lstImage_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstImage.DoubleClick
        ' Double-clicking an image adds the selected images as frames.
        btnAdd_Click(New Object, New EventArgs)
    End Sub

    Private Sub lstAnimationImage_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstAnimationImage.DoubleClick
        ' Double-clicking a frame deletes it, under the same single-selection rule as the button.
        btnDel_Click(New Object, New EventArgs)
    End Sub


    ''' <summary>
    ''' Only a single selected frame can be edited in the boxes; otherwise they show a placeholder
    ''' that does not parse as a number.
    ''' </summary>
    Private Sub lstAnimationImage_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstAnimationImage.SelectedIndexChanged
        Dim anm As SkinAnimation = hasAnime(oldName)
        Dim movePoint() As Point = anm.MovePoint
        If lstAnimationImage.SelectedIndices.Count = 1 Then
            txtX.Text = movePoint(lstAnimationImage.SelectedIndex).X
            txtY.Text = -1 * movePoint(lstAnimationImage.SelectedIndex).Y
        Else
            txtX.Text = "**"
            txtY.Text = "**"
            oldIndex = -1
        End If

    End Sub

    Private Sub txtX_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtX.TextChanged
        If oldName = "" Then Exit Sub
        Dim anm As SkinAnimation = hasAnime(oldName)
        Dim movePoint() As Point = anm.MovePoint
        If lstAnimationImage.SelectedIndices.Count = 1 Then
            ' The element is passed ByRef, so TryParse writes the value straight into the entry's
            ' MovePoint. The list is refreshed only when the text parses.
            If Int32.TryParse(txtX.Text, movePoint(lstAnimationImage.SelectedIndex).X) = True Then
                PointRestatement(lstAnimationImage.SelectedIndex)
            End If
        End If

    End Sub

    Private Sub txtY_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtY.TextChanged
        If oldName = "" Then Exit Sub
        Dim anm As SkinAnimation = hasAnime(oldName)
        Dim movePoint() As Point = anm.MovePoint
        If lstAnimationImage.SelectedIndices.Count = 1 Then
            If Int32.TryParse(txtY.Text, movePoint(lstAnimationImage.SelectedIndex).Y) = True Then
                ' The boxes take Y growing upward, so the parsed value is negated before it is
                ' stored; typing 5 stores -5.
                movePoint(lstAnimationImage.SelectedIndex).Y = movePoint(lstAnimationImage.SelectedIndex).Y * -1
                PointRestatement(lstAnimationImage.SelectedIndex)
            End If
        End If

    End Sub


End Class
End Namespace
