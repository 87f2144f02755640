' Keeps a working set of skin images in a hashtable, filled on load from a clone of
' SkinSetting.SkinImg, with the list box showing one entry per image. Files dropped on the list or
' the form pass through DragToEnter and DragToDrop. These load bmp, png, jpg and gif files as new
' bitmaps stored under their file name without extension. Selecting an entry previews it and
' resets the previous entry's alias and name. Deleting is refused while a layer, animation,
' digital or random definition in SkinSetting still names the key. Convert passes the table to
' AllObjectSave and calls SkinSetting.CreateImageID before closing, and export writes each image
' as PNG.
Namespace SkinMaker
Public Class frmConvertImage
    ''' <summary>
    ''' Keys are file names without extension. The values are AllObject entries whose Obj holds the
    ''' bitmap. On load this is replaced by a clone of SkinSetting.SkinImg.
    ''' </summary>
    Dim hasObjImage As New Hashtable()  'イメージ用ハッシュテーブル
    ''' <summary>
    ''' Bitmap of the current selection; set back to Nothing when the list has no selection.
    ''' </summary>
    Dim bmpImage As Bitmap
    ''' <summary>
    ''' These two values are stamped onto each dropped image as Left and Top; nothing here changes
    ''' them, so every new image starts at 0, 0.
    ''' </summary>
    Dim intImageLeft As Integer = 0
    Dim intImageTop As Integer = 0
    ''' <summary>
    ''' Key of the previously selected entry, used to write its names back on the next selection
    ''' change; it is cleared after a delete because that key is no longer in the table.
    ''' </summary>
    Dim strImageOld As String

    Private Sub lstFileImage_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstFileImage.DragEnter
        DragToEnter(sender, e)
    End Sub

    Private Sub lstFileImage_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstFileImage.DragDrop
        DragToDrop(sender, e, "")
    End Sub

    Private Sub lstFileImage_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstFileImage.SelectedIndexChanged
        If lstFileImage.SelectedItem <> Nothing Then
            Dim objImg As AllObject
            ' Before switching, the previous entry's AliasName and Name are reset to its key and
            ' the object is stored back under that key.
            If strImageOld <> Nothing Then
                objImg = CType(hasObjImage(strImageOld), AllObject)
                objImg.AliasName = strImageOld
                objImg.Name = strImageOld
                hasObjImage(strImageOld) = objImg
            End If
            strImageOld = lstFileImage.SelectedItem

            ' The selected list text is used as the table key, so list text and key must match for
            ' the lookup to find an entry.
            objImg = CType(hasObjImage(lstFileImage.SelectedItem), AllObject)
            lblName.Text = objImg.Id
            bmpImage = CType(objImg.Obj, Bitmap)
            lblWidth.Text = bmpImage.Width.ToString & "Pixel"
            lblHeight.Text = bmpImage.Height.ToString & "Pixel"
            ' Images larger than 207 pixels in either direction are zoomed to fit the preview. For
            ' example, 300x100 uses Zoom, while 200x150 is shown at actual size.
            If bmpImage.Width > 207 Or bmpImage.Height > 207 Then
                picImage.SizeMode = PictureBoxSizeMode.Zoom
            Else
                picImage.SizeMode = PictureBoxSizeMode.Normal
            End If
            picImage.Image = CType(objImg.Obj, Image)
        Else
            bmpImage = Nothing
        End If
    End Sub

    Private Sub btnImageDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImageDel.Click
        lstPictDel()
    End Sub

    Private Sub lstFileImage_keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstFileImage.KeyDown
        If e.KeyCode = Keys.Delete Then
            lstPictDel()
        End If
    End Sub

    ''' <summary>
    ''' Runs four reference checks in order: layers, animations, digital definitions, then random
    ''' sets. The first match shows a message and leaves without removing anything. Only when no
    ''' definition names the selected key is it removed from both the table and the list.
    ''' </summary>
    Private Sub lstPictDel()
        'アニメーションの有無をチェック
        Dim objLayerKey As String
        Dim layLayer As SkinStructure
        For Each objLayerKey In SkinSetting.hasSkin.Keys
            layLayer = CType(SkinSetting.hasSkin(objLayerKey), SkinStructure)
            If layLayer.LayerImageID = lstFileImage.SelectedItem Then
                MsgBox("レイヤー " & objLayerKey & " にて画像が使用されているため削除できませんでした", MsgBoxStyle.Information)
                Exit Sub
            End If
        Next
        For Each objLayerKey In SkinSetting.hasAnime.Keys
            Dim layAnime As SkinAnimation
            layAnime = CType(SkinSetting.hasAnime(objLayerKey), SkinAnimation)
            For Each strAnimeID As String In layAnime.AnimationImageID
                If strAnimeID = lstFileImage.SelectedItem Then
                    MsgBox("アニメーション " & objLayerKey & " にて画像が使用されているため削除できませんでした", MsgBoxStyle.Information)
                    Exit Sub
                End If
            Next
        Next
        ' All twenty digit, symbol and weekday image fields are compared before testing the flag,
        ' so a definition gives at most one message.
        For Each objLayerKey In SkinSetting.hasDigital.Keys
            Dim blnCheck As Boolean = False
            Dim layDigital As SkinDigital
            layDigital = CType(SkinSetting.hasDigital(objLayerKey), SkinDigital)
            If layDigital.DigitalImage_0ID = lstFileImage.SelectedItem Then
                blnCheck = True
            End If
            If layDigital.DigitalImage_1ID = lstFileImage.SelectedItem Then
                blnCheck = True
            End If
            If layDigital.DigitalImage_2ID = lstFileImage.SelectedItem Then
                blnCheck = True
            End If
            If layDigital.DigitalImage_3ID = lstFileImage.SelectedItem Then
                blnCheck = True
            End If
            If layDigital.DigitalImage_4ID = lstFileImage.SelectedItem Then
                blnCheck = True
            End If
            If layDigital.DigitalImage_5ID = lstFileImage.SelectedItem Then
                blnCheck = True
            End If
            If layDigital.DigitalImage_6ID = lstFileImage.SelectedItem Then
                blnCheck = True
            End If
            If layDigital.DigitalImage_7ID = lstFileImage.SelectedItem Then
                blnCheck = True
            End If
            If layDigital.DigitalImage_8ID = lstFileImage.SelectedItem Then
                blnCheck = True
            End If
            If layDigital.DigitalImage_9ID = lstFileImage.SelectedItem Then
                blnCheck = True
            End If
            If layDigital.DigitalImage_ColonID = lstFileImage.SelectedItem Then
                blnCheck = True
            End If
            If layDigital.DigitalImage_DotID = lstFileImage.SelectedItem Then
                blnCheck = True
            End If
            If layDigital.DigitalImage_FridayID = lstFileImage.SelectedItem Then
                blnCheck = True
            End If
            If layDigital.DigitalImage_MondayID = lstFileImage.SelectedItem Then
                blnCheck = True
            End If
            If layDigital.DigitalImage_SaturdayID = lstFileImage.SelectedItem Then
                blnCheck = True
            End If
            If layDigital.DigitalImage_SlashID = lstFileImage.SelectedItem Then
                blnCheck = True
            End If
            If layDigital.DigitalImage_SundayID = lstFileImage.SelectedItem Then
                blnCheck = True
            End If
            If layDigital.DigitalImage_ThursdayID = lstFileImage.SelectedItem Then
                blnCheck = True
            End If
            If layDigital.DigitalImage_TuesdayID = lstFileImage.SelectedItem Then
                blnCheck = True
            End If
            If layDigital.DigitalImage_WednesdayID = lstFileImage.SelectedItem Then
                blnCheck = True
            End If

            If blnCheck = True Then
                MsgBox("デジタル定義 " & objLayerKey & " にて画像が使用されているため削除できませんでした", MsgBoxStyle.Information)
                Exit Sub
            End If

        Next
        'ランダムも追加
        For Each objLayerKey In SkinSetting.hasRandom.Keys
            Dim layRandom As SkinRandom
            layRandom = CType(SkinSetting.hasRandom(objLayerKey), SkinRandom)
            For Each strRandomID As String In layRandom.RandomImageID
                If strRandomID = lstFileImage.SelectedItem Then
                    MsgBox("アニメーション " & objLayerKey & " にて画像が使用されているため削除できませんでした", MsgBoxStyle.Information)
                    Exit Sub
                End If
            Next
        Next


        ' Removal needs a selection. Clearing strImageOld stops the next selection change from
        ' looking up the removed key.
        If lstFileImage.SelectedItem <> Nothing Then
            hasObjImage.Remove(lstFileImage.SelectedItem)
            lstFileImage.Items.Remove(lstFileImage.SelectedItem)
            strImageOld = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Only file drops are accepted, shown as a copy; any other data gets None, so DragDrop is not
    ''' raised for it.
    ''' </summary>
    Private Sub DragToEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)     'ドラッグしている時のデータ種類を返す
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' The incoming type argument is overwritten for each file from its extension, so callers'
    ''' value has no effect.
    ''' </summary>
    Private Sub DragToDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs, ByVal type As String)      'ドロップした時処理
        Dim filePath As String() = CType(e.Data.GetData(DataFormats.FileDrop, False), String())
        Dim fileExt As String
        Dim imageName As String
        Dim fileExtSplit() As String
        Dim fileSplit() As String
        Dim fileName As String       'ファイル名
        Dim flgExcluded As Boolean = False

        For Each fileName In filePath
            ' The extension is the text after the last dot in the whole path. The image name is
            ' the text after the last slash or backslash. A path with no dot yields the full path
            ' as extension and is excluded.
            fileExtSplit = fileName.Split(".")
            fileSplit = fileName.Split("\"c, "/"c)
            fileExt = fileExtSplit(fileExtSplit.Length - 1)
            imageName = fileSplit(fileSplit.Length - 1)

            ' The extension is matched in any case. Any other file is skipped and counted for the
            ' warning.
            Select Case fileExt.ToLower
                Case "bmp", "png", "jpg", "gif"     '画像ファイルの時は無条件に画像として扱う
                    type = "Image"

                Case Else
                    flgExcluded = True
                    type = ""
                    Continue For
            End Select

            'ファイルの処理
            Dim objImage As New AllObject
            ' Example: "C:\img\logo.v2.png" gives extension "png" and image name "logo.v2.png".
            ' With the extension and its dot removed, the key is "logo.v2".
            Dim imageKey As String = imageName.Substring(0, imageName.Length - fileExt.Length - 1)         'ファイル名（拡張子を除く）
            Select Case type
                Case "Image"
                    ' An existing key asks for confirmation. Answering No skips this file.
                    ' Answering Yes removes the old entry from the list and the table so the Add
                    ' below does not hit a duplicate key.
                    If hasObjImage.ContainsKey(imageKey) Then
                        If MsgBox("登録済みを上書きしてもよろしいですか？", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "上書確認") <> MsgBoxResult.Yes Then
                            Continue For
                        Else
                            lstFileImage.Items.Remove(imageKey)
                            hasObjImage.Remove(imageKey)
                        End If
                    End If

                    ' Four reserved names are rejected with a message instead of being loaded.
                    If imageKey = "日付" Or imageKey = "時刻" Or imageKey = "曜日" Or imageKey = "テキスト" Then
                        MsgBox("ファイル " & imageName & " には、禁止ファイル名が使用されています" & vbNewLine & vbNewLine _
                            & "日付・時刻・曜日　のファイル名は使用しないで下さい。")
                    Else
                        ' The file is drawn at its own pixel size onto a new blank bitmap, and a
                        ' clone of that is stored. The stored image therefore does not depend on
                        ' the bitmap opened from the file, which is disposed below.
                        Dim bmpPic As New Bitmap(fileName)  '画像の読み込み
                        Dim bmpClone As New Bitmap(bmpPic.Width, bmpPic.Height)
                        Dim g As Graphics = Graphics.FromImage(bmpClone)
                        g.DrawImage(bmpPic, 0, 0, bmpPic.Width, bmpPic.Height)   '画像の張り付け
                        objImage.Obj = bmpClone.Clone
                        objImage.Top = intImageTop
                        objImage.Left = intImageLeft
                        objImage.Id = imageKey
                        objImage.AliasName = imageKey
                        objImage.Name = imageKey
                        lstFileImage.Items.Add(imageKey)
                        hasObjImage.Add(imageKey, objImage)
                        bmpPic.Dispose()
                        bmpClone.Dispose()
                        g.Dispose()
                    End If
            End Select
        Next

        ' One message after the loop covers every excluded file, however many there were.
        If flgExcluded Then
            MsgBox("一部ファイルが除外されました。")
        End If
    End Sub

    Private Sub frmConvertImage_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop       '全体表示中にファイルがドロップされた時処理
        DragToDrop(sender, e, "")
    End Sub

    Private Sub frmConvertImage_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter
        DragToEnter(sender, e)
    End Sub

    Private Sub btnConvert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConvert.Click
        Dim objImg As New AllObject
        ' The output of AllObjectSave is written to Work.txt in the current directory with the
        ' system default encoding. The file is deleted right after closing.
        Dim sw As New System.IO.StreamWriter("Work.txt", False, System.Text.Encoding.Default)
        sw.Write(objImg.AllObjectSave("Work", hasObjImage, True, True))
        sw.Close()

        System.IO.File.Delete("Work.txt")
        SkinSetting.CreateImageID()
        Me.Close()
    End Sub

    Private Sub frmConvertImage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The list shows each entry's Id, while selection and delete look entries up by that text.
        ' Hashtable key order is not defined, so the list order is arbitrary.
        hasObjImage = CType(SkinSetting.SkinImg.Clone, Hashtable)
        For Each objKey In hasObjImage.Keys
            lstFileImage.Items.Add(hasObjImage(objKey).Id)      'ListBox に項目追加
        Next
        ' Tooltips follow the checked state of the main tooltip menu item.
        Me.PixToolTip.Active = SkinSetting.mnuToolTip.Checked
    End Sub

    Private Sub btnExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExport.Click
        If MsgBox("Export ディレクトリを作って、全ファイルを出力してもよろしいですか？", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "確認") = MsgBoxResult.No Then
            Exit Sub
        End If

        ' Any existing Export folder in the current directory is deleted with its contents, so
        ' only this run's images remain.
        If IO.Directory.Exists("Export") Then
            IO.Directory.Delete("Export", True)
        End If
        IO.Directory.CreateDirectory("Export")

        Dim objKey As Object
        Dim objImg As AllObject
        Dim objBmp As Bitmap
        For Each objKey In hasObjImage.Keys
            ' The empty key is skipped. Every other image is saved as PNG named after its Id, so
            ' two entries with the same Id end in one file.
            If objKey = "" Then Continue For
            objImg = CType(hasObjImage(objKey), AllObject)
            objBmp = CType(objImg.Obj, Bitmap)
            objBmp.Save(IO.Path.Combine("Export", objImg.Id & ".png"), System.Drawing.Imaging.ImageFormat.Png)
        Next
    End Sub
End Class
End Namespace
