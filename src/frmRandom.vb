' Provides a dialog for editing the skin's random-switch sets, each a SkinRandom holding a list of
' image ids and a RandomType chosen in cboRandom. lstRandomID lists the set names, lstRandomImage
' shows the image ids of the selected set, and lstImage offers every id from SkinSetting.SkinImg
' to add to it. Edits live only in the controls until saveSetting writes them into the set named
' by oldName, which happens before each switch of selection and on OK. Add, rename and delete keep
' lstRandomID, the Hashtable keys and each RandomName in step.
Option Explicit On
Namespace SkinMaker
Public Class frmRandom

    ''' <summary>
    ''' Load fills this with copies of SkinSetting.hasRandom's sets, so edits reach SkinSetting only
    ''' when the dialog closes with OK. Keys are set names and each key must equal its
    ''' SkinRandom.RandomName, because the name shown in lstRandomID is used as the key.
    ''' </summary>
    Public hasRandom As New Hashtable ' このスキン設定に存在するランダム切替設定を格納
    ''' <summary>
    ''' Holds the key of the set whose data the controls currently show, so saveSetting knows where
    ''' to write. An empty string means there is nothing to save, as before the first selection or
    ''' after a delete.
    ''' </summary>
    Public oldName As String = "" ' 変更前のランダム切替設定名を格納（切替設定選択時）

#Region "ボタンクリック時の処理"

    ' OKボタンが押された場合
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        ' 各設定を SkinSetting に保存する
        saveSetting()

        ' フォームを閉じる
        Me.DialogResult = DialogResult.OK
        ' saveSetting runs first so that edits to the set still on screen are stored, because no
        ' selection change happens to save them.
        Me.Close()

    End Sub

    ' キャンセルボタンが押された場合
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        ' 何もせずに閉じる
        Me.DialogResult = DialogResult.Cancel
        ' Load also calls this directly when no set exists, so the dialog closes with Cancel.
        Me.Close()

    End Sub

    ' メニュー：追加がクリックされた場合
    Private Sub mnuAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAdd.Click

        ' 　追加処理を実行
        lstRandomAdd()

    End Sub

    ' ボタン：追加がクリックされた場合
    Private Sub btnAddLayer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddLayer.Click

        ' 　追加処理を実行
        lstRandomAdd()

    End Sub

    ' ランダム定義ファイルを追加する処理
    Private Sub lstRandomAdd()

        '　定義ID名入力ウィンドウを起動し、ユーザーに入力させる
        Dim frmName As New frmName
        ' The dialog is modal, so the DialogResult and txtLayerName checks below run only after
        ' the user has closed it.
        frmName.ShowDialog()

        ' キャンセル時は抜ける
        If frmName.DialogResult = DialogResult.Cancel Then Exit Sub

        'ユーザーが入力した文字が既存の場合
        If chkExisting(frmName.txtLayerName.Text) = False Then
            ' 追加を中断
            MsgBox("そのIDは既存です" & vbCrLf & "追加は取り消されました")
        Else 'ユーザーが入力した文字が非既存の場合

            ' 定義リストに名前を追加
            Me.lstRandomID.Items.Add(frmName.txtLayerName.Text)

            ' ランダムクラスのインスタンスを作成し、名前を指定
            ' ＋ hashに追加
            Dim newRandom As New SkinRandom
            ' The entered text becomes both the RandomName and the key, keeping the rule that the
            ' listed name, the key and RandomName are equal.
            newRandom.RandomName = frmName.txtLayerName.Text
            ' Hashtable.Add throws on a duplicate key, and chkExisting has already ruled that out.
            Me.hasRandom.Add(frmName.txtLayerName.Text, newRandom)

            ' 追加された項目に移動
            Me.lstRandomID.SelectedIndex = lstRandomID.Items.Count - 1

        End If

    End Sub

    ' メニュー：変更がクリックされた場合
    Private Sub mnuChn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuChn.Click

        ' 定義ID名入力ウィンドウを起動し、ユーザーに入力させる
        Dim frmName As New frmName, oldIndex As Integer, oldID As Object

        ' 選択されている項目がなければ抜ける
        oldIndex = Me.lstRandomID.SelectedIndex : If oldIndex = -1 Then Exit Sub

        ' 選択前の値を取得
        oldID = Me.lstRandomID.Items(Me.lstRandomID.SelectedIndex)

        ' 変更したいIDを取得し、frmNameにセット
        frmName.txtLayerName.Text = Me.lstRandomID.Items(oldIndex)

        ' LayerName画面を起動し、ユーザーに入力させる
        frmName.ShowDialog()

        ' キャンセル時は抜ける
        If frmName.DialogResult = DialogResult.Cancel Then Exit Sub

        ' ユーザーが入力した文字が既存の場合
        If chkExisting(frmName.txtLayerName.Text) = False Then
            ' 変更を中断
            MsgBox("そのIDは既存です" & vbCrLf & "変更は取り消されました")
        Else 'ユーザーが入力した文字が非既存の場合

            ' 選択されたランダムクラスのインスタンスを remove して取得し、名前を変更して再登録
            Dim newRandom As SkinRandom = Me.hasRandom.Item(oldID)
            ' Keys in a Hashtable can't be renamed, so the same instance is taken out and re-added
            ' under the new name.
            Me.hasRandom.Remove(oldID)
            newRandom.RandomName = frmName.txtLayerName.Text
            ' Entering the unchanged name fails chkExisting, because the set itself is still
            ' listed, so that rename is reported as an existing ID.
            Me.hasRandom.Add(frmName.txtLayerName.Text, newRandom)

            ' WasItemChanged
            Me.oldName = frmName.txtLayerName.Text

            ' 古い項目を消し、新しい項目を追加（変更）
            Me.lstRandomID.Items.RemoveAt(oldIndex)
            ' Reselecting below raises SelectedIndexChanged, whose saveSetting looks up oldName.
            ' The old key is already gone, so oldName must hold the new name by then.
            Me.lstRandomID.Items.Insert(oldIndex, frmName.txtLayerName.Text)

            ' 項目を再選択
            Me.lstRandomID.SelectedIndex = oldIndex

        End If

    End Sub

    ' メニュー：削除がクリックされた場合
    Private Sub mnuDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDel.Click

        ' 削除処理を実行
        lstRandomDel()

    End Sub

    ' キーが押された場合
    Private Sub lstRandomID_keydown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstRandomID.KeyDown

        ' Delキーが押された場合は、削除処理を実行
        If e.KeyCode = Keys.Delete Then lstRandomDel()

    End Sub

    ' ランダム定義ファイルを削除する処理
    Private Sub lstRandomDel()

        ' ユーザーに選択させる処理へ
        Dim Result As MsgBoxResult, selectedIndex As Integer
        ' SelectedIndex is -1 when nothing is selected, which the next check relies on.
        selectedIndex = Me.lstRandomID.SelectedIndex 'IndexNo

        ' 選択されている項目がなければ抜ける
        If selectedIndex = -1 Then Exit Sub

        ' Removal happens only after a Yes answer. The key comes from the list item, because list
        ' text and key are equal.
        Result = MsgBox(lstRandomID.Items(selectedIndex) & _
                        "を消してもよろしいですか", _
                       MsgBoxStyle.Question + MsgBoxStyle.YesNo, "確認")

        ' ユーザーの選択結果に応じて、定義を削除するか否かを決定する
        If Result = MsgBoxResult.Yes Then

            ' ランダム削除（hashから落とす）
            Me.hasRandom.Remove(lstRandomID.Items(selectedIndex))

            ' リストから削除
            Me.lstRandomID.Items.RemoveAt(selectedIndex)

            ' WasItemChanged
            Me.oldName = ""

        End If

    End Sub

    ' ボタン：削除がクリックされた場合
    Private Sub btnDeleteLayer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteLayer.Click

        ' 削除処理を実行
        lstRandomDel()

    End Sub

    ' 名前の重複をチェックする
    Private Function chkExisting(ByVal strCheck As String) As Boolean

        ' 同じ名前の定義がないかチェックする
        ' 重複しているものがあれば、Falseを返す
        ' 全て調査し終わり、かつ重複がなければ、Trueを返す
        Dim objRandom As SkinRandom, index As Integer = 0
        ' True means the name is free. The loop only ever turns it to False.
        chkExisting = True
        For index = 0 To lstRandomID.Items.Count - 1
            ' Each listed name is looked up as a key and its RandomName is compared with =, which
            ' is case-sensitive under the default Option Compare Binary, so "abc" and "ABC" count
            ' as different.
            objRandom = Me.hasRandom.Item(lstRandomID.Items(index))

            If objRandom.RandomName = strCheck Then

                ' 重複している
                chkExisting = False
                Exit For

            End If
        Next

    End Function

#End Region

#Region "随時設定を保存・読み出しする処理"

    ' 定義ファイル名を選択した場合
    Private Sub lstRandomID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstRandomID.SelectedIndexChanged

        ' 定義ID名リストボックスで何か選択した状態ならば
        If IsNothing(lstRandomID.SelectedItem) = False Then

            ' indexが -1 なら抜ける
            If lstRandomID.SelectedIndex = -1 Then Exit Sub

            ' 各設定をhasRandomに保存する
            saveSetting()

            ' RandomListをクリア
            lstRandomImage.Items.Clear()

            ' 選択された名前のクラスのインスタンスを取得
            Dim objRandom As SkinRandom, randomObj() As String = Nothing
            ' The list item is the key. If it were missing, Item would return Nothing and the
            ' RandomType read below would fail.
            objRandom = Me.hasRandom.Item(lstRandomID.Items(lstRandomID.SelectedIndex))

            ' RandomIDが格納されている変数を取得 中身が Nothing か否か
            '（nothing に対し for next すると エラーになるため）
            randomObj = objRandom.RandomImageID
            ' A freshly added SkinRandom may carry no id array yet, which is why Nothing is
            ' checked before looping.
            If IsNothing(randomObj) = False Then

                ' 存在する場合の処理

                ' objRandomからRandomImageID を lstRandomImage にコピー
                For index As Integer = 0 To randomObj.Length - 1
                    ' Ids are copied in stored order, and saveSetting writes them back in the same
                    ' order.
                    Me.lstRandomImage.Items.Add(randomObj(index))
                Next

            End If

            ' save しておいた設定を表示
            cboRandom.SelectedIndex = objRandom.RandomType

            ' 操作している項目を記録
            Me.oldName = lstRandomID.Items(Me.lstRandomID.SelectedIndex)

        End If

    End Sub

    ' 現在選択されている項目の設定を保存（描画前に実行）
    Public Sub saveSetting()

        ' 変更をする場合、名前をもつインスタンスにデータを流し込み
        If Me.oldName <> "" Then

            ' 現在選択されている項目のインスタンスを取得
            Dim objRandom As SkinRandom = Me.hasRandom.Item(Me.oldName), index As Integer

            ' 一時的に定義IDを保持する変数に値を移動
            Dim tempRandomImageID(lstRandomImage.Items.Count - 1) As String
            ' With an empty list the bound is -1, so the array has no elements rather than being
            ' Nothing, and this loop doesn't run. With three items the bounds are 0 to 2.
            ' saveSetting sets SkinSetting.flgChange on every call, including plain selection
            ' changes.
            For index = 0 To lstRandomImage.Items.Count - 1
                tempRandomImageID(index) = lstRandomImage.Items(index)
            Next

            ' 取得したインスタンスの内容を変更
            ' ランダムフラグ
            objRandom.RandomType = cboRandom.SelectedIndex

            ' 定義ID一覧
            objRandom.RandomImageID = tempRandomImageID

        End If

        ' 変更された旨伝える
        SkinSetting.flgChange = True

    End Sub

#End Region

#Region "他フォームとの値の受け渡し"

    ''' <summary>
    ''' Disposed fires only when the form is disposed. Close on a form shown with ShowDialog does
    ''' not dispose it. Cancel leaves SkinSetting's sets as they were.
    ''' </summary>
    Private Sub frmRandom_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed

        ' hasRandomを SkinSetting に渡す
        If Me.DialogResult = DialogResult.OK Then SkinSetting.hasRandom = Me.hasRandom

    End Sub

    ' ロード時処理
    Private Sub frmRandom_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' リストボックスを初期化
        lstImage.Items.Clear() : Me.lstRandomID.Items.Clear()

        ' ランダム切替に使えるimgファイル名をリストに読み込み
        Dim keyImg As String, keyRandom As String

        ' 存在する定義の写しを取得
        Me.hasRandom = New Hashtable
        ' Each entry is cloned, and the late-bound Clone call relies on Option Strict being off.
        For Each keyRandom In SkinSetting.hasRandom.Keys()
            Me.hasRandom.Add(keyRandom, SkinSetting.hasRandom.Item(keyRandom).Clone())
        Next
        ' The Ids placed here are later used directly as SkinImg keys by the preview and drawing
        ' code.
        For Each keyImg In SkinSetting.SkinImg.Keys()
            lstImage.Items.Add(SkinSetting.SkinImg.Item(keyImg).Id)
        Next

        ' ランダム定義IDリスト（この設定に存在するランダム切替設定のリスト）を読み込み
        For Each keyRandom In Me.hasRandom.Keys()
            ' The list order follows Hashtable enumeration, which is not the order in which the
            ' sets were added.
            Me.lstRandomID.Items.Add(Me.hasRandom.Item(keyRandom).RandomName)
        Next

        ' リストの項目数が0なら、追加を促す
        If Me.lstRandomID.Items.Count = 0 Then
            ' This reuses the normal add path. If the user cancels the name dialog, the list is
            ' still empty for the check below.
            MsgBox("ランダム画像情報が未設定なので、一件追加します")
            mnuAdd_Click(New Object, New System.EventArgs)
        End If

        ' リストの項目数が0ならキャンセルボタンが押されたのと同じ
        ' なにかあればOnにすることで、項目IDを選択する
        ' ※追加を促されて、そこでキャンセルしても同じ
        If Me.lstRandomID.Items.Count = 0 Then
            ' Closing from Load ends the modal dialog with Cancel, so nothing is copied back to
            ' SkinSetting.
            Cancel_Button_Click(New Object, New System.EventArgs)
        Else
            ' Selecting the first set raises SelectedIndexChanged, which fills the controls.
            ' oldName is still empty, so nothing is saved first.
            Me.lstRandomID.SelectedIndex = 0
        End If

        ' ツールチップの表示設定
        RandomToolTip.Active = SkinSetting.mnuToolTip.Checked

        ' エレガントなImageDrawingのイベントと処理を記述
        AddHandler lstImage.DrawItem, AddressOf lst_DrawItem
        ' One handler serves both lists, and it is called only if their DrawMode is an owner-draw
        ' mode.
        AddHandler lstRandomImage.DrawItem, AddressOf lst_DrawItem


    End Sub

#End Region

#Region "リストに追加・リストから削除がクリックされた場合"


    ''' <summary>
    ''' There is no duplicate check, so the same image id can appear more than once in a set.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        ' ランダムリストに追加
        If Me.lstImage.SelectedIndex = -1 Then Exit Sub
        Me.lstRandomImage.Items.Add(Me.lstImage.Items(lstImage.SelectedIndex))

    End Sub

    ''' <summary>
    ''' This removes only the entry at the selected position, so a duplicate elsewhere in the list
    ''' stays.
    ''' </summary>
    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click

        ' ランダムリストから削除
        If Me.lstRandomImage.SelectedIndex = -1 Then Exit Sub
        Me.lstRandomImage.Items.RemoveAt(lstRandomImage.SelectedIndex)

    End Sub

#End Region

#Region "ImageListBoxの描画処理"

    ' リストボックスの描画部分の処理
    Private Sub lst_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs)

        ' 背景をいったん削除
        e.DrawBackground()

        ' オブジェクト定義
        Dim objLB As ListBox, fnt As Font, strText As String
        ' The handler is shared, so the list being drawn is taken from sender.
        objLB = CType(sender, ListBox)
        If e.Index > -1 Then
            ' e.Index is -1 when an empty list is drawn, so the control's Text is used instead.
            strText = objLB.Items(e.Index).ToString
        Else
            strText = objLB.Text
        End If
        ' The font is cloned because it is disposed at the end of this method, and the list's own
        ' font must stay alive.
        fnt = CType(lstRandomID.Font.Clone, Font)
        Dim brush As New SolidBrush(e.ForeColor)
        ' This centres the text vertically. A 20-pixel row with 14-pixel text gives (20-14)/2 = 3.
        Dim ptY As Single = (e.Bounds.Height - e.Graphics.MeasureString(strText, fnt).Height) / 2

        '描画する文字列を描画（文字列、フォント、フォントカラー、開始座標）
        e.Graphics.DrawString(strText, fnt, brush, _
                              e.Bounds.X + 22, e.Bounds.Y + ptY)

        ' Any failure while drawing the icon, such as a name with no SkinImg entry, is swallowed,
        ' so the text and focus rectangle are still drawn.
        Try

            ' The 1x1 bitmap stays in place for an empty name and for the special names 時刻, 日付 and
            ' 曜日, which have no image.
            Dim imgParts As Bitmap = New Bitmap(1, 1)

            ' メニューのパーツ名が 時刻 日付 以外なら
            If strText <> "" And strText <> "時刻" And strText <> "日付" And strText <> "曜日" Then

                ' All four comparisons run, because And does not short-circuit.
                imgParts = CType(SkinSetting.SkinImg.Item(strText).Obj, Bitmap)

            Else ' 時刻・日付ならイメージ表示の必要なし

            End If

            ' 表示用イメージテンプレート作成・DrawImageする
            Dim imgView As Bitmap
            ' This is a 20x20 canvas matching the 22-pixel gap left before the text.
            imgView = New Bitmap(20, 20)

            '画像オブジェクトを作成
            Dim grfView As Graphics
            grfView = Graphics.FromImage(imgView)

            '描画する画像のスケール
            Dim dblView As Double
            ' The smaller of the two ratios is kept, so the image fits 20x20 with its aspect kept.
            ' For a 40x10 image the ratios are 0.5 and 2, so 0.5 is kept and the image becomes
            ' 20x5.
            dblView = 20 / imgParts.Width
            If dblView > 20 / imgParts.Height Then dblView = 20 / imgParts.Height

            '描画先とするImageオブジェクトを作成する
            grfView.DrawImage(imgParts, 0, 0, CSng(imgParts.Width * dblView), CSng(imgParts.Height * dblView))

            ' 描画
            e.Graphics.DrawImageUnscaled(imgView, 10 - imgParts.Width * dblView / 2, e.Bounds.Y, 20, 20)
            ' Only the canvas and its Graphics created here are released.
            grfView.Dispose()
            imgView.Dispose()

        Catch ex As Exception

        End Try

        ' リソースのクリア
        fnt.Dispose()
        ' The brush is created per item, so it is disposed on every draw.
        brush.Dispose()

        ' フォーカスの描画
        e.DrawFocusRectangle()


    End Sub

#End Region

#Region "ImageListBoxのダブルクリック処理"

    'リストからパーツ名を選択された場合
    Private Sub lstImage_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstImage.SelectedIndexChanged

        ' 選択がなければ抜ける
        If IsNothing(lstImage.SelectedItem) Then Exit Sub

        ' picImageに該当イメージ表示
        Dim imgRef As Bitmap = CType(SkinSetting.SkinImg.Item(lstImage.Items(lstImage.SelectedIndex)).Obj, Bitmap)
        ' Images wider or taller than 200 pixels are zoomed to fit, and smaller ones are shown at
        ' their own size.
        If imgRef.Width > 200 Or imgRef.Height > 200 Then
            Me.picImage.SizeMode = PictureBoxSizeMode.Zoom
        Else
            Me.picImage.SizeMode = PictureBoxSizeMode.Normal
        End If
        ' The bitmap is assigned directly, with no copy made here.
        Me.picImage.Image = imgRef

    End Sub

    'リストからパーツ名をダブルクリックされた場合
    Private Sub lstImage_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstImage.DoubleClick

        ' A double-click reuses the Add button logic. The dummy arguments are ignored.
        btnAdd_Click(New Object, New System.EventArgs)

    End Sub

    ' ランダムリストからパーツ名をダブルクリックされた場合
    Private Sub lstRandomImage_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstRandomImage.DoubleClick

        ' A double-click removes the entry, just as the remove button does.
        btnDel_Click(New Object, New System.EventArgs)

    End Sub

    ' ランダムリストからパーツ名が選択された場合
    Private Sub lstRandomImage_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstRandomImage.SelectedIndexChanged

        ' 選択がなければ抜ける
        If IsNothing(lstRandomImage.SelectedItem) Then Exit Sub

        ' picImageに該当イメージ表示
        Dim imgRef As Bitmap = CType(SkinSetting.SkinImg.Item(lstRandomImage.Items(lstRandomImage.SelectedIndex)).Obj, Bitmap)
        ' This uses the same 200-pixel rule as the picImage preview, applied to picRandomImage.
        If imgRef.Width > 200 Or imgRef.Height > 200 Then
            Me.picRandomImage.SizeMode = PictureBoxSizeMode.Zoom
        Else
            Me.picRandomImage.SizeMode = PictureBoxSizeMode.Normal
        End If
        ' The image shown is the SkinImg bitmap for the selected id.
        Me.picRandomImage.Image = imgRef

    End Sub

#End Region


End Class
End Namespace
