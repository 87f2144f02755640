' Edits a set of named text definitions held in a Hashtable keyed by name, taken from SkinSetting
' on load and handed back when the form is disposed. The list box shows the names, and each list
' item is also used as the hashtable key, so add and rename keep key and TextName equal. Selecting
' an item first calls saveSetting to write the shown font, OLE color and text into the entry named
' by oldName, then loads the new entry into tmpFont, tmpColor and the text box. Font and color
' change only through the dialogs; the Italic and Bold boxes just mirror tmpFont.
Namespace SkinMaker
Public Class frmText

    ''' <summary>
    ''' Maps each definition name to its SkinText; lookups elsewhere use list box items as keys.
    ''' </summary>
    Public hasText As New Hashtable   '従来取得済みのhasLayer
    ''' <summary>
    ''' Working font and OLE color of the shown entry; saveSetting copies them into the entry named
    ''' by oldName.
    ''' </summary>
    Dim tmpFont As Font     '変更されたフォント
    Dim tmpColor As Integer    '変更された文字色
    ''' <summary>
    ''' Key of the entry currently shown; empty means none is shown, and saveSetting then writes
    ''' nothing back.
    ''' </summary>
    Public oldName As String = ""  'ラベル名変更のために記録を取る

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Writes the shown entry's edits, which are otherwise written only when the selection
        ' changes.
        saveSetting()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub mnuAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAdd.Click
        'テキスト定義の新規追加
        'テキスト名の入力
        Dim dlgName As New frmName
        dlgName.ShowDialog()
        'キャンセルなら
        If dlgName.DialogResult = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
        ' chkExisting returns True when the name is free, so this cancels on a clash with any
        ' listed TextName.
        If Not chkExisting(dlgName.txtLayerName.Text) Then MsgBox("そのIDは既存です" & vbNewLine & "追加は取り消されました") : Exit Sub
        ' テキスト定義リストに追加
        lstTextID.Items.Add(dlgName.txtLayerName.Text)
        Dim tmpText As New SkinText
        tmpText.TextName = dlgName.txtLayerName.Text
        ' ハッシュにも追加
        hasText.Add(dlgName.txtLayerName.Text, tmpText)
    End Sub

    Private Sub mnuChn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuChn.Click
        'テキスト定義の名前の変更
        'ラベル名の新入力
        Dim dlgName As New frmName
        Dim indexChange = lstTextID.SelectedIndex
        '未選択なら
        If indexChange = -1 Then Exit Sub
        Dim strOrg As Object = lstTextID.Items(lstTextID.SelectedIndex)
        dlgName.txtLayerName.Text = lstTextID.Items.Item(indexChange)
        dlgName.ShowDialog()
        'キャンセルなら
        If dlgName.DialogResult = Windows.Forms.DialogResult.Cancel Then Exit Sub
        ' Every listed name counts as a clash, including the entry's own current name, so keeping
        ' the name unchanged cancels the rename.
        If Not chkExisting(dlgName.txtLayerName.Text) Then MsgBox("そのIDは既存です" & vbNewLine & "変更は取り消されました") : Exit Sub
        ' ハッシュテーブルの処理
        Dim tmpText As SkinText = hasText(strOrg)
        hasText.Remove(strOrg)
        tmpText.TextName = dlgName.txtLayerName.Text
        hasText.Add(dlgName.txtLayerName.Text, tmpText)
        oldName = dlgName.txtLayerName.Text
        ' テキスト定義リストの処理
        lstTextID.Items.RemoveAt(indexChange)
        lstTextID.Items.Insert(indexChange, dlgName.txtLayerName.Text)
        lstTextID.SelectedIndex = indexChange
    End Sub

    Private Sub mnuDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDel.Click
        ' テキスト定義の削除
        lstTextDel()
    End Sub

    ''' <summary>
    ''' リストの上でキーが押されたとき
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub lstTextID_keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstTextID.KeyDown
        ' Del キーで削除
        If e.KeyCode = Keys.Delete Then
            lstTextDel()
        End If
    End Sub

    ''' <summary>
    ''' テキスト定義の削除
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub lstTextDel()
        ' テキスト定義の削除
        Dim indexDel = lstTextID.SelectedIndex
        If indexDel = -1 Then Exit Sub
        ' 削除してよいのか確認
        If MsgBox(lstTextID.Items(indexDel) & "を消してもよろしいですか", _
                  MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "確認") = MsgBoxResult.Yes Then
            ' テキスト定義の削除
            hasText.Remove(lstTextID.Items.Item(indexDel))
            lstTextID.Items.RemoveAt(indexDel)
            ' Clearing oldName stops the next saveSetting from looking up the removed key.
            oldName = ""
        End If
    End Sub

    ''' <summary>
    ''' 入力したテキスト定義の名前が既出かを調べる
    ''' </summary>
    ''' <param name="strCheck"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function chkExisting(ByVal strCheck As String) As Boolean
        ' Walks the list items as keys and compares each entry's TextName; e.g. list {"A","B"}
        ' with "B" gives False, with "C" gives True.
        Dim tmpText As SkinText
        Dim intCount As Integer = 0
        chkExisting = True
        For intCount = 0 To lstTextID.Items.Count - 1
            tmpText = hasText(lstTextID.Items(intCount))
            If tmpText.TextName = strCheck Then
                chkExisting = False
                Exit For
            End If
        Next
        Return chkExisting
    End Function

    Private Sub lstTextID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstTextID.SelectedIndexChanged
        'テキスト定義の選択変更

        '----エラー，空欄じゃないか？
        If lstTextID.SelectedIndex = -1 Then Exit Sub

        Dim tmpSkinText As SkinText '抽出された定義内容

        ' Writes the previously shown entry under oldName before the working fields are
        ' overwritten with the new selection.
        Call saveSetting()

        '選択されたTextLayer定義の名前に一致するHashTableをFindする
        tmpSkinText = hasText(lstTextID.Items(lstTextID.SelectedIndex))
        '表示
        ' フォントの呼び出し
        tmpFont = New Font(tmpSkinText.FontName, tmpSkinText.FontSize, CType(CInt(IIf(tmpSkinText.FontItalic, FontStyle.Italic, 0)) Or CInt(IIf(tmpSkinText.FontBold, FontStyle.Bold, 0)), FontStyle))
        tmpColor = tmpSkinText.FontColor
        oldName = lstTextID.Items(lstTextID.SelectedIndex)
        txtText.Text = tmpSkinText.Text
        DisplayFontSetting()

    End Sub

    Public Sub saveSetting()
        '表示中の定義内容を保存

        Dim tmpSkinText As SkinText

        ' When nothing has been shown yet, as at the first selection on load, no entry is written,
        ' but the change flag below is still set.
        If Not oldName = "" Then

            tmpSkinText = hasText(oldName)
            tmpSkinText.FontName = tmpFont.FontFamily.Name
            tmpSkinText.FontSize = tmpFont.Size
            tmpSkinText.FontItalic = tmpFont.Italic
            tmpSkinText.FontBold = tmpFont.Bold
            tmpSkinText.FontColor = tmpColor
            tmpSkinText.Text = txtText.Text

        End If

        SkinSetting.flgChange = True 'SkinSetting.FormClosingの確認フラグ

    End Sub

    Private Sub frmText_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' Runs on every close, OK or Cancel, handing the table back to SkinSetting.
        SkinSetting.hasText = hasText
    End Sub

    Private Sub frmText_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim strTextID As String

        ' Hashtable is a reference type, so this form and SkinSetting share one table and adds,
        ' removes and re-keys act on it directly.
        hasText = SkinSetting.hasText

        lstTextID.Items.Clear()

        For Each strTextID In hasText.Keys

            ' The list shows TextName and later lookups use it as the key, so this relies on each
            ' key equalling its entry's TextName.
            lstTextID.Items.Add(hasText(strTextID).TextName)

        Next

        ' If the user cancels the offered add, the list stays empty and the next line closes the
        ' form as cancelled; otherwise selecting index 0 raises SelectedIndexChanged, which loads
        ' the first entry.
        If lstTextID.Items.Count = 0 Then MsgBox("Text情報が未設定なので、一件追加します") : mnuAdd_Click(New Object, New System.EventArgs)
        If lstTextID.Items.Count = 0 Then Cancel_Button_Click(New Object, New System.EventArgs) Else lstTextID.SelectedIndex = 0
        ' tooltipの有無を設定
        TextToolTip.Active = SkinSetting.mnuToolTip.Checked

    End Sub

    ''' <summary>
    ''' Returns the position of the first item equal to strID, or 0 when none matches; e.g. items
    ''' {"a","b"}: "b" gives 1, "c" gives 0, the same as "a".
    ''' </summary>
    Private Function SetComboBox(ByVal cboObject As ComboBox, ByVal strID As String) As Integer
        '目的のIDを持つコンボボックスのインデックスを渡す
        Dim objValue As Object
        Dim intCount As Integer = 0
        Dim flgFind As Boolean = False
        For Each objValue In cboObject.Items

            If objValue = strID Then
                flgFind = True
                Exit For
            End If

            intCount += 1
        Next
        If flgFind Then
            Return intCount
        Else
            Return 0
        End If


    End Function

    Private Sub btnFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFont.Click
        ' フォントダイアログの呼び出し
        Dim dlgFont As New FontDialog
        ' The dialog starts from the working font; cancelling leaves tmpFont unchanged.
        dlgFont.Font = tmpFont
        Dim dlgResult As DialogResult = dlgFont.ShowDialog()
        If dlgResult = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        ' 戻されたフォントをバックアップ
        tmpFont = dlgFont.Font

        ' フォントの表示
        DisplayFontSetting()
    End Sub

    Private Sub btnColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColor.Click

        ' カラーダイアログの呼び出し
        Dim dlgColor As New ColorDialog
        ' カラーの呼び出し
        dlgColor.Color = System.Drawing.ColorTranslator.FromOle(tmpColor)
        Dim dlgResult As DialogResult = dlgColor.ShowDialog()
        If dlgResult = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        ' 戻されたカラーをバックアップ
        tmpColor = System.Drawing.ColorTranslator.ToOle(dlgColor.Color)

        ' 色の表示
        DisplayFontSetting()

    End Sub

    Private Sub DisplayFontSetting()
        ' フォントの表示
        Dim strDispFont As String = ""
        ' ファミリー名の取得
        strDispFont &= tmpFont.FontFamily.Name


        ' Family name, then " ," and the size, e.g. size 12 gives "<family> ,12px".
        strDispFont &= " ," & tmpFont.Size & "px"
        If tmpFont.Italic Then
            chkItalic.Checked = True
        Else
            chkItalic.Checked = False
        End If

        If tmpFont.Bold Then
            chkBold.Checked = True
        Else
            chkBold.Checked = False
        End If

        lblFont.Text = strDispFont

        ' 色の表示
        DisplayColorSetting()

    End Sub

    Private Sub chkItalic_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkItalic.CheckedChanged
        ' Forces the box back to tmpFont's state, so clicks have no effect; resetting it raises
        ' this handler once more, which then changes nothing.
        If tmpFont.Italic Then
            chkItalic.Checked = True
        Else
            chkItalic.Checked = False
        End If
    End Sub

    Private Sub chkBold_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBold.CheckedChanged
        ' Same mirroring as the Italic box, driven by tmpFont.Bold.
        If tmpFont.Bold Then
            chkBold.Checked = True
        Else
            chkBold.Checked = False
        End If
    End Sub

    Private Sub DisplayColorSetting()
        ' 色の表示
        lblColor.Text = System.Drawing.ColorTranslator.FromOle(tmpColor).Name
    End Sub

End Class
End Namespace
