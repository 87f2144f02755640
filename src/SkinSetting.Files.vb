' Saves, loads and exports the skin being edited in this form, moving its layers, animations,
' random sets, digital displays and texts between the form's hashtables, the lstLayer list and a
' Skin object stored in Work.xml. FileLoad fills the tables and the list from Work.xml, and
' FileSave writes them back, taking the layer order from lstLayer. FileExport first calls
' saveSetting and dumps every image and sound to a WorkExport folder. It then reloads only the
' ones the skin refers to through InitAllObject and InitSndObject, serialises them with
' AllObjectSave, calls FileSave and hands the result to GzipCompression before deleting its
' temporary files. The remaining handlers fill the combo boxes and enable or disable controls
' according to the chosen image, animation and time type.
Imports System.IO
Imports System.Text
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

Namespace SkinMaker
Partial Public Class SkinSetting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' エクスポートファイルの書き出し処理を行います
    ''' </summary>
    Private Sub FileSave(ByVal expSkin As Hashtable, ByVal expAnime As Hashtable, ByVal expRandom As Hashtable, ByVal expDigital As Hashtable, ByVal expText As Hashtable)

        Dim xCount As Integer
        Dim insSkin As Skin
        Dim insAnimation() As SkinAnimation
        Dim insDigital() As SkinDigital
        Dim insRandom() As SkinRandom
        ' Each output array is sized from its hashtable's key count, so an empty table gives a
        ' zero-length array (upper bound -1) rather than Nothing.
        Dim insSkins(expSkin.Keys.Count - 1) As SkinStructure
        insAnimation = New SkinAnimation(expAnime.Keys.Count - 1) {}
        insRandom = New SkinRandom(expRandom.Keys.Count - 1) {}
        insDigital = New SkinDigital(expDigital.Keys.Count - 1) {}
        Dim insText As SkinText()

        insText = New SkinText(expText.Keys.Count - 1) {}

        '-------------------
        'Skinにレイヤーを追加
        '-------------------
        Dim strAnime As String       'Animation
        Dim strDigital As String     'Digital
        Dim strText As String        'Text
        Dim strRandom As String      'Random

        'レイヤーの並び順でSkin情報をスタック(Layer...)
        For xCount = 0 To lstLayer.Items.Count - 1
            ' lstLayer is read from its last item to its first, so insSkins(0) holds the bottom
            ' item. With layers A, B, C listed top to bottom, insSkins becomes C, B, A, and
            ' FileLoad's backward loop restores A, B, C. Every list item must be a key of expSkin.
            insSkins(xCount) = CType(expSkin.Item(lstLayer.Items(lstLayer.Items.Count - xCount - 1)), SkinStructure)
        Next xCount

        'Animation登録
        xCount = 0
        ' Hashtable enumeration order is not defined, so the animation, digital, text and random
        ' arrays come out in no fixed order. FileLoad keys them by name again, not by position.
        For Each strAnime In expAnime.Keys
            insAnimation(xCount) = CType(expAnime.Item(strAnime), SkinAnimation)
            xCount = xCount + 1
        Next

        'Digital登録
        xCount = 0
        For Each strDigital In expDigital.Keys
            insDigital(xCount) = CType(expDigital.Item(strDigital), SkinDigital)
            xCount = xCount + 1
        Next

        'Text登録
        xCount = 0
        For Each strText In expText.Keys
            insText(xCount) = CType(expText.Item(strText), SkinText)
            xCount = xCount + 1
        Next

        'Random登録
        xCount = 0
        For Each strRandom In expRandom.Keys
            insRandom(xCount) = CType(expRandom.Item(strRandom), SkinRandom)
            xCount = xCount + 1
        Next

        insSkin = New Skin

        insSkin.Base = strBase
        insSkin.Skins = insSkins
        insSkin.Animation = insAnimation
        insSkin.Random = insRandom
        insSkin.Digital = insDigital
        insSkin.Text = insText
        insSkin.SkinVersion = SkinVersion

        '名前を付けて保存…みたいな
        insSkin.SettingWrite("Work.xml")
        ' The editor is marked unchanged only after SettingWrite has returned.
        Me.flgChange = False

    End Sub


    ''' <summary>
    ''' 読み込み処理を行います。
    ''' </summary>
    Private Sub FileLoad()

        ' Every table and the layer list are emptied first, so when Work.xml does not exist the
        ' editor is left empty instead of holding the previous skin.
        hasSkin.Clear()
        hasAnime.Clear()
        hasRandom.Clear()
        hasDigital.Clear()
        hasText.Clear()
        lstLayer.Items.Clear()

        If File.Exists("Work.xml") = True Then

            Dim xCount As Integer

            Dim insSkin As New Skin

            ' SettingRead's return value replaces the instance made on the line above, which only
            ' serves to make the call.
            insSkin = insSkin.SettingRead("Work.xml")

            '----------
            'Skin Load
            '----------
            For xCount = insSkin.Skins.Length - 1 To 0 Step -1
                ' A layer stored with the hour range 0 to 24 is turned back into -1 and -1, the
                ' unset marker that FileExport's start/end check looks for.
                If insSkin.Skins(xCount).LayerTimeStart = 0 And insSkin.Skins(xCount).LayerTimeEnd = 24 Then
                    insSkin.Skins(xCount).LayerTimeStart = -1
                    insSkin.Skins(xCount).LayerTimeEnd = -1
                End If

                ' Hashtable.Add throws on a duplicate key, so two layers with the same LayerID in
                ' Work.xml stop the load. The same holds for the animation, digital, text and
                ' random names below.
                hasSkin.Add(insSkin.Skins(xCount).LayerID, insSkin.Skins(xCount))
                lstLayer.Items.Add(insSkin.Skins(xCount).LayerID)
            Next

            'Animation
            For xCount = insSkin.Animation.Length - 1 To 0 Step -1

                Dim insAnimeAdd As SkinAnimation

                insAnimeAdd = insSkin.Animation(xCount)

                ' An animation with no move points gets a new all-zero Point array. Because a VB
                ' Dim bound is the upper index, the array has AnimationImageID.Length + 1 entries;
                ' for example, 4 images give 5 points.
                If insAnimeAdd.MovePoint.Length = 0 Then
                    Dim objAnimeMove(insAnimeAdd.AnimationImageID.Length) As Point
                    insAnimeAdd.MovePoint = objAnimeMove
                End If

                hasAnime.Add(insSkin.Animation(xCount).AnimationName, insAnimeAdd)
            Next


            'Digital
            For xCount = insSkin.Digital.Length - 1 To 0 Step -1
                hasDigital.Add(insSkin.Digital(xCount).DigitalName, insSkin.Digital(xCount))
            Next

            'Text

            If IsNothing(insSkin.Text) = False Then
                ' When Text is Nothing, this loop is skipped and hasText stays empty.
                For xCount = insSkin.Text.Length - 1 To 0 Step -1
                    hasText.Add(insSkin.Text(xCount).TextName, insSkin.Text(xCount))
                Next
            End If


            'Random
            For xCount = insSkin.Random.Length - 1 To 0 Step -1
                hasRandom.Add(insSkin.Random(xCount).RandomName, insSkin.Random(xCount))
            Next

            ' The base settings, including the skin name and pass used by FileExport, come back
            ' from the file.
            Me.strBase = insSkin.Base

        End If

        ' flgChange is cleared whether or not Work.xml existed.
        Me.flgChange = False

    End Sub

    ''' <summary>
    ''' スキンファイルの書き出しを行います
    ''' </summary>
    Private Sub FileExport()

        '画像・音ファイルに変更が加えられている可能性も有るため、直前に保存を行います
        Me.saveSetting()

        ' The check runs after saveSetting. The name is required because it becomes the output
        ' name SkinName & ".skin".
        If Me.strBase.SkinName = "" Then MsgBox("スキン名称が設定されていないため、出力できません") : Exit Sub

        Dim strAnime As String       'Animation
        Dim strDigital As String     'Digital
        Dim strRandom As String      'Random

        Dim strImageID As String
        Dim hasLayer As Hashtable
        Dim hasAllObject As New Hashtable
        Dim hasAllSound As New Hashtable
        Dim flgSkin As Boolean = True

        Dim imgKey As Object
        Dim insObject As AllObject
        Dim objImg As Bitmap
        Dim sndName As Object
        Dim fsWrite As System.IO.FileStream
        Dim bwWrite As System.IO.BinaryWriter

        hasLayer = New Hashtable

        '指定ファイル名の消去
        File.Delete("Sound.dat")
        ' Outputs left by an earlier run are removed first; File.Delete does nothing for a file
        ' that is not there.
        File.Delete("Skin.dat")
        File.Delete("Skin.xml")

        '作業用ディレクトリの設定
        If System.IO.Directory.Exists("WorkExport") Then Directory.Delete("WorkExport", True)
        ' WorkExport is rebuilt empty on each export, with the Img and Snd folders that
        ' InitAllObject and InitSndObject read back from.
        System.IO.Directory.CreateDirectory("WorkExport")
        System.IO.Directory.CreateDirectory(Path.Combine("WorkExport", "Img"))
        System.IO.Directory.CreateDirectory(Path.Combine("WorkExport", "Snd"))

        '------------------------
        '元にするオブジェクトの設定
        '------------------------
        '画像ファイル書き出し
        For Each imgKey In SkinImg.Keys
            ' Every non-empty key of SkinImg is written, used or not, as a PNG named by the
            ' object's Id with no extension. The bitmap is saved from a clone that is then
            ' disposed, while the one in SkinImg stays in use.
            If imgKey <> "" Then
                insObject = CType(SkinImg.Item(imgKey), AllObject)

                If Not IsNothing(insObject) Then
                    objImg = CType(insObject.Obj.Clone, Bitmap)
                    objImg.Save(Path.Combine("WorkExport", "Img", insObject.Id), ImageFormat.Png)
                    objImg.Dispose()
                End If
            End If
        Next

        '音ファイル書き出し
        For Each sndName In SkinSnd.Keys
            If sndName <> "" Then
                insObject = CType(SkinSnd.Item(sndName), AllObject)

                If Not IsNothing(insObject) Then
                    ' The sound bytes in Obj are written as they are, under the object's Id in
                    ' WorkExport\Snd, the same path InitSndObject opens. Closing the BinaryWriter
                    ' also closes fsWrite.
                    fsWrite = New System.IO.FileStream("WorkExport\Snd\" & insObject.Id, System.IO.FileMode.Create, System.IO.FileAccess.Write)
                    bwWrite = New System.IO.BinaryWriter(fsWrite)
                    bwWrite.Write(insObject.Obj)
                    bwWrite.Close()
                End If
            End If
        Next


        '必要な文字列のみを読んで、該当するオブジェクトを作成する
        '---------
        'Animation
        '---------
        For Each strAnime In hasAnime.Keys
            ' Only images named by an animation, random set, digital display or layer end up in
            ' hasAllObject, each once by ID, so unused images in SkinImg are not exported.
            Dim insAnimation As SkinAnimation = CType(hasAnime(strAnime), SkinAnimation)
            For Each strImageID In insAnimation.AnimationImageID
                If Not hasAllObject.ContainsKey(strImageID) Then
                    hasAllObject.Add(strImageID, InitAllObject(strImageID))
                End If
            Next
        Next

        '--------
        'ランダム
        '--------
        For Each strRandom In hasRandom.Keys

            Dim insRandom As SkinRandom = CType(hasRandom(strRandom), SkinRandom)

            For Each strImageID In insRandom.RandomImageID
                If Not hasAllObject.ContainsKey(strImageID) Then
                    hasAllObject.Add(strImageID, InitAllObject(strImageID))
                End If
            Next
        Next

        '------
        'Digital
        '------
        For Each strDigital In hasDigital.Keys
            Dim insDigital As SkinDigital = CType(hasDigital(strDigital), SkinDigital)

            ' A digital display names twenty images: thirteen characters (digits 0 to 9, dot,
            ' colon, slash) and seven weekdays. Each is added once, and an empty ID gets a blank
            ' AllObject from InitAllObject.
            If Not hasAllObject.ContainsKey(insDigital.DigitalImage_0ID) Then
                hasAllObject.Add(insDigital.DigitalImage_0ID, InitAllObject(insDigital.DigitalImage_0ID))
            End If
            If Not hasAllObject.ContainsKey(insDigital.DigitalImage_1ID) Then
                hasAllObject.Add(insDigital.DigitalImage_1ID, InitAllObject(insDigital.DigitalImage_1ID))
            End If
            If Not hasAllObject.ContainsKey(insDigital.DigitalImage_2ID) Then
                hasAllObject.Add(insDigital.DigitalImage_2ID, InitAllObject(insDigital.DigitalImage_2ID))
            End If
            If Not hasAllObject.ContainsKey(insDigital.DigitalImage_3ID) Then
                hasAllObject.Add(insDigital.DigitalImage_3ID, InitAllObject(insDigital.DigitalImage_3ID))
            End If
            If Not hasAllObject.ContainsKey(insDigital.DigitalImage_4ID) Then
                hasAllObject.Add(insDigital.DigitalImage_4ID, InitAllObject(insDigital.DigitalImage_4ID))
            End If
            If Not hasAllObject.ContainsKey(insDigital.DigitalImage_5ID) Then
                hasAllObject.Add(insDigital.DigitalImage_5ID, InitAllObject(insDigital.DigitalImage_5ID))
            End If
            If Not hasAllObject.ContainsKey(insDigital.DigitalImage_6ID) Then
                hasAllObject.Add(insDigital.DigitalImage_6ID, InitAllObject(insDigital.DigitalImage_6ID))
            End If
            If Not hasAllObject.ContainsKey(insDigital.DigitalImage_7ID) Then
                hasAllObject.Add(insDigital.DigitalImage_7ID, InitAllObject(insDigital.DigitalImage_7ID))
            End If
            If Not hasAllObject.ContainsKey(insDigital.DigitalImage_8ID) Then
                hasAllObject.Add(insDigital.DigitalImage_8ID, InitAllObject(insDigital.DigitalImage_8ID))
            End If
            If Not hasAllObject.ContainsKey(insDigital.DigitalImage_9ID) Then
                hasAllObject.Add(insDigital.DigitalImage_9ID, InitAllObject(insDigital.DigitalImage_9ID))
            End If
            If Not hasAllObject.ContainsKey(insDigital.DigitalImage_DotID) Then
                hasAllObject.Add(insDigital.DigitalImage_DotID, InitAllObject(insDigital.DigitalImage_DotID))
            End If
            If Not hasAllObject.ContainsKey(insDigital.DigitalImage_ColonID) Then
                hasAllObject.Add(insDigital.DigitalImage_ColonID, InitAllObject(insDigital.DigitalImage_ColonID))
            End If
            If Not hasAllObject.ContainsKey(insDigital.DigitalImage_SlashID) Then
                hasAllObject.Add(insDigital.DigitalImage_SlashID, InitAllObject(insDigital.DigitalImage_SlashID))
            End If

            '曜日追加
            If Not hasAllObject.ContainsKey(insDigital.DigitalImage_MondayID) Then
                hasAllObject.Add(insDigital.DigitalImage_MondayID, InitAllObject(insDigital.DigitalImage_MondayID))
            End If
            If Not hasAllObject.ContainsKey(insDigital.DigitalImage_TuesdayID) Then
                hasAllObject.Add(insDigital.DigitalImage_TuesdayID, InitAllObject(insDigital.DigitalImage_TuesdayID))
            End If
            If Not hasAllObject.ContainsKey(insDigital.DigitalImage_WednesdayID) Then
                hasAllObject.Add(insDigital.DigitalImage_WednesdayID, InitAllObject(insDigital.DigitalImage_WednesdayID))
            End If
            If Not hasAllObject.ContainsKey(insDigital.DigitalImage_ThursdayID) Then
                hasAllObject.Add(insDigital.DigitalImage_ThursdayID, InitAllObject(insDigital.DigitalImage_ThursdayID))
            End If
            If Not hasAllObject.ContainsKey(insDigital.DigitalImage_FridayID) Then
                hasAllObject.Add(insDigital.DigitalImage_FridayID, InitAllObject(insDigital.DigitalImage_FridayID))
            End If
            If Not hasAllObject.ContainsKey(insDigital.DigitalImage_SaturdayID) Then
                hasAllObject.Add(insDigital.DigitalImage_SaturdayID, InitAllObject(insDigital.DigitalImage_SaturdayID))
            End If
            If Not hasAllObject.ContainsKey(insDigital.DigitalImage_SundayID) Then
                hasAllObject.Add(insDigital.DigitalImage_SundayID, InitAllObject(insDigital.DigitalImage_SundayID))
            End If
        Next

        '-----
        'Skin
        '-----

        Dim strLayer As String       'Layer
        Dim noStart As Boolean
        Dim noEnd As Boolean
        Dim strLayerImageID As String
        Dim strLayerSoundID As String
        Dim insSkin As SkinStructure

        '------
        'レイヤー設定
        '------
        For Each strLayer In hasSkin.Keys

            ' The edits below (Dummy image, LayerInvisible) are made on the object returned by
            ' Clone, and that object is what goes into hasLayer.
            insSkin = CType(hasSkin.Item(strLayer).Clone, SkinStructure)

            '片方のみに値があればおかしいためメッセージを表示する
            noStart = insSkin.LayerTimeStartMonth = -1 And insSkin.LayerTimeStartDay = -1 And _
        insSkin.LayerTimeStartWeek = -1 And insSkin.LayerTimeStart = -1 And insSkin.LayerTimeStartMinute = -1

            ' A side counts as empty only when all five of its fields (month, day, week, hour,
            ' minute) are -1. For example, a start with only the hour set and an all -1 end gives
            ' noStart False and noEnd True, which is rejected.
            noEnd = insSkin.LayerTimeEndMonth = -1 And insSkin.LayerTimeEndDay = -1 And _
insSkin.LayerTimeEndWeek = -1 And insSkin.LayerTimeEnd = -1 And insSkin.LayerTimeEndMinute = -1

            '一方が空白、一方に値が入っている
            If noStart <> noEnd Then
                ' A bad layer only shows a message and clears flgSkin. The loop goes on, so every
                ' bad layer is reported, and the output files are skipped afterwards.
                MsgBox("レイヤー " & insSkin.LayerID & " の有効表示期限の入力が不正です" & vbCrLf & "処理を中止します", MsgBoxStyle.Critical)
                flgSkin = False
            End If

            ' An empty image ID is exported as Dummy, so the non-empty test below always passes
            ' and InitAllObject looks for an image named Dummy.
            If insSkin.LayerImageID = "" Then insSkin.LayerImageID = "Dummy"

            strLayerImageID = insSkin.LayerImageID                  '各レイヤーの画像
            strLayerSoundID = insSkin.LayerSoundID                 '各レイヤーの音声

            '条件分岐のパターンをしっかりと分け、切り分ける
            If Not strLayerImageID = "" Then

                ' 時刻, 日付, 曜日 and テキスト mark time, date, weekday and text layers rather than image
                ' files, so no image is loaded for them. Any other ID is read from WorkExport\Img.
                If strLayerImageID = "時刻" Then
                ElseIf strLayerImageID = "日付" Then
                ElseIf strLayerImageID = "曜日" Then
                ElseIf strLayerImageID = "テキスト" Then
                Else

                    If Not hasAllObject.ContainsKey(strLayerImageID) Then hasAllObject.Add(strLayerImageID, InitAllObject(strLayerImageID))

                End If

            End If

            If strLayerSoundID <> "" Then

                ' Each sound ID is loaded once, however many layers share it.
                If Not hasAllSound.ContainsKey(strLayerSoundID) Then hasAllSound.Add(strLayerSoundID, InitSndObject(strLayerSoundID))

            End If
            'WindowBorder以外でこの設定は使わない
            insSkin.LayerInvisible = False

            '設定されたレイヤー情報をコンバート
            hasLayer.Add(strLayer, insSkin)
        Next

        ' Nothing is written when any layer failed the time check, but the cleanup after this
        ' block runs either way.
        If flgSkin = True Then

            '出力ファイルを書き出す
            Dim allObject As New AllObject

            '画像ファイルの書き出し
            allObject.Pass = "_" & strBase.SkinPass & "_"
            ' The image table is serialised with a pass made of SkinPass between underscores. The
            ' text AllObjectSave returns goes to Skin.txt in the system default encoding; the
            ' sound table below is handled the same way.
            Dim swWriter As New StreamWriter("Skin.txt", False, System.Text.Encoding.Default)
            swWriter.Write(allObject.AllObjectSave("Skin", hasAllObject, True, True))
            swWriter.Close()

            '音声ファイルの書き出し
            Dim soundObject As New AllObject
            soundObject.Pass = "_" & strBase.SkinPass & "_"
            Dim swSoundWriter As New StreamWriter("SkinSnd.txt", False, System.Text.Encoding.Default)
            swSoundWriter.Write(soundObject.AllObjectSave("Sound", hasAllSound, True, True))
            swSoundWriter.Close()

            'Skin定義ファイルの書き出し
            Call FileSave(hasLayer, hasAnime, hasRandom, hasDigital, hasText)

            '定義ファイルのコピー
            File.Copy("Work.xml", "Skin.xml")

            '結果を書き出し
            Dim gzComp As New GzipCompression
            ' By now FileSave has rewritten Work.xml from the export copies in hasLayer, so
            ' Work.xml holds the Dummy and LayerInvisible edits, and it has been copied to
            ' Skin.xml. These three names go to Compress together with the .skin name.
            Dim strArray(2) As String
            strArray(0) = "Skin.dat"
            strArray(1) = "Skin.xml"
            strArray(2) = "Sound.dat"
            Dim swComp As New StreamWriter("Compress.txt", False, System.Text.Encoding.Default)

            '圧縮処理
            swComp.Write(gzComp.Compress(Me.strBase.SkinName & ".skin", strArray))
            swComp.Close()

            ' The success message is shown only on this path; a failed time check shows only the
            ' per-layer messages.
            MsgBox("スキンファイルが正常に書き出されました。", MsgBoxStyle.OkOnly)

        End If

        ' The intermediate text files, the three files named to Compress and the WorkExport folder
        ' are all removed, whatever the value of flgSkin.
        File.Delete("Skin.txt")
        File.Delete("SkinSnd.txt")
        File.Delete("Compress.txt")
        File.Delete("Skin.dat")
        File.Delete("Skin.xml")

        File.Delete("Sound.dat")

        Directory.Delete("WorkExport", True)

        '画像・音ファイルに変更を加えた可能性が有るため表示設定の再読み込みを行なう
        If lstLayer.SelectedIndex <> -1 Then
            ' The selected layer's display is reloaded only when a layer is selected.
            loadSetting()
        End If

    End Sub

    ''' <summary>
    ''' コンボボックスに既存のAnimation、Digital、Text、Randomの情報をセットする
    ''' </summary>
    Private Sub ComboInit()

        'Animationのセット
        Me.cboAnimationID.Items.Clear()
        ' Every combo starts with an empty entry at index 0, which the handlers treat as none. For
        ' example, index 0 in cboAnimationID disables the animation type.
        Me.cboAnimationID.Items.Add("")

        Dim strAnimation As String
        For Each strAnimation In hasAnime.Keys
            Dim insAnimation As SkinAnimation = CType(hasAnime.Item(strAnimation), SkinAnimation)
            ' Names are added in hashtable order, so the combo order is not the order in which
            ' items were created.
            Me.cboAnimationID.Items.Add(insAnimation.AnimationName)
        Next

        'Digitalのセット
        Me.cboDigitalID.Items.Clear()
        Me.cboDigitalID.Items.Add("")

        Dim strDigital As String
        For Each strDigital In hasDigital.Keys
            Dim insDigital As SkinDigital = CType(hasDigital.Item(strDigital), SkinDigital)
            Me.cboDigitalID.Items.Add(insDigital.DigitalName)
        Next

        'Textのセット
        Me.cboTextID.Items.Clear()
        Me.cboTextID.Items.Add("")

        Dim strText As String
        For Each strText In hasText.Keys
            Dim insText As SkinText = CType(hasText.Item(strText), SkinText)
            Me.cboTextID.Items.Add(insText.TextName)
        Next

        'Randomのセット
        Me.cboRandomID.Items.Clear()
        Me.cboRandomID.Items.Add("")

        Dim strRandom As String
        For Each strRandom In hasRandom.Keys
            Dim insRandom As SkinRandom = CType(hasRandom.Item(strRandom), SkinRandom)
            Me.cboRandomID.Items.Add(insRandom.RandomName)
        Next

        'アニメーションタイプコンボ
        Me.cboAnimationType.Items.Clear()

        ' Entries are told apart by position through SelectedIndex. The sound list has no 繰り返し
        ' (repeat) entry, so from 30 seconds on its indexes are one lower: 30 seconds is index 3
        ' here and index 2 for sound.
        Me.cboAnimationType.Items.Add("一度だけ（開始時）")
        Me.cboAnimationType.Items.Add("一度だけ（開始・起動時）")
        Me.cboAnimationType.Items.Add("繰り返し")

        Me.cboAnimationType.Items.Add("３０秒に一度")
        Me.cboAnimationType.Items.Add("１分に一度")
        Me.cboAnimationType.Items.Add("５分に一度")
        Me.cboAnimationType.Items.Add("１０分に一度")
        Me.cboAnimationType.Items.Add("１５分に一度")
        Me.cboAnimationType.Items.Add("３０分に一度")
        Me.cboAnimationType.Items.Add("１時間に一度")

        'サウンドタイプコンボ
        Me.cboSoundType.Items.Clear()

        Me.cboSoundType.Items.Add("一度だけ（開始時）")
        Me.cboSoundType.Items.Add("一度だけ（開始・起動時）")

        Me.cboSoundType.Items.Add("３０秒に一度")
        Me.cboSoundType.Items.Add("１分に一度")
        Me.cboSoundType.Items.Add("５分に一度")
        Me.cboSoundType.Items.Add("１０分に一度")
        Me.cboSoundType.Items.Add("１５分に一度")
        Me.cboSoundType.Items.Add("３０分に一度")
        Me.cboSoundType.Items.Add("１時間に一度")

        ' The first layer is selected only when the list has items, since setting SelectedIndex to
        ' 0 on an empty ListBox throws.
        If Me.lstLayer.Items.Count > 0 Then Me.lstLayer.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' AllObjectを生成します
    ''' </summary>
    Private Function InitAllObject(ByVal strFileId As String) As AllObject

        Dim insAllObject As New AllObject

        ' An empty ID returns a new AllObject with none of its fields set, not even Id.
        If strFileId = "" Then Return insAllObject
        If File.Exists(Path.Combine("WorkExport", "Img", strFileId)) Then

            Dim bmpOrg As Bitmap
            ' The file is drawn onto a new bitmap of the same size, and a clone of that bitmap is
            ' kept before both are disposed. A Bitmap built from a path keeps the file open until
            ' disposed, and this lets FileExport delete WorkExport afterwards.
            bmpOrg = New Bitmap(Path.Combine("WorkExport", "Img", strFileId))
            Dim bmpCopy As Bitmap
            bmpCopy = New Bitmap(bmpOrg.Width, bmpOrg.Height)
            Dim dibGrp As Graphics
            dibGrp = Graphics.FromImage(bmpCopy)
            dibGrp.DrawImage(bmpOrg, 0, 0)

            insAllObject.Obj = bmpCopy.Clone

            bmpOrg.Dispose()
            bmpCopy.Dispose()
            dibGrp.Dispose()

        Else
            ' A missing file only shows a message. The object still gets its Id and names below
            ' but has no image.
            MsgBox("画像 " & strFileId & " が見つかりませんでした" & vbCrLf & "処理は続行されます", MsgBoxStyle.Critical)
        End If

        ' Position is always 0,0, and Id, AliasName and Name are all the file ID.
        insAllObject.Top = 0
        insAllObject.Left = 0
        insAllObject.Id = strFileId
        insAllObject.AliasName = strFileId
        insAllObject.Name = strFileId

        Return insAllObject
    End Function

    ''' <summary>
    ''' サウンドAllObjectを生成します
    ''' </summary>
    Private Function InitSndObject(ByVal strFileId As String) As AllObject
        Dim insAllObject As New AllObject
        ' As with images, an empty ID returns a blank AllObject with no Id.
        If strFileId = "" Then Return insAllObject

        If File.Exists(Path.Combine("WorkExport", "Snd", strFileId)) Then

            Dim fsRead As System.IO.FileStream
            fsRead = New System.IO.FileStream("WorkExport\Snd\" & strFileId, System.IO.FileMode.Open, System.IO.FileAccess.Read)

            Dim brReader As System.IO.BinaryReader

            brReader = New System.IO.BinaryReader(fsRead)
            ' The whole file is read in one call. The Long length is converted to Integer, so a
            ' file longer than Integer.MaxValue bytes throws here.
            insAllObject.Obj = brReader.ReadBytes(CType(fsRead.Length, Integer))
            brReader.Close()
            fsRead.Dispose()

        Else

            MsgBox("音声 " & strFileId & " が見つかりませんでした" & vbCrLf & "処理は続行されます", MsgBoxStyle.Critical)

        End If

        insAllObject.Top = 0
        insAllObject.Left = 0
        insAllObject.Id = strFileId
        insAllObject.AliasName = strFileId
        insAllObject.Name = strFileId

        Return insAllObject

    End Function

    ''' <summary>
    ''' Returns False as soon as a layer in lstLayer has LayerID equal to strCheck, and True
    ''' otherwise, including when the list is empty.
    ''' </summary>
    Public Function chkExisting(ByVal strCheck As String) As Boolean

        Dim insSkinExisting As SkinStructure
        Dim xCount As Integer
        Dim flg As Boolean


        flg = True

        For xCount = 0 To lstLayer.Items.Count - 1

            ' Every list item must be a key of hasSkin, or the CType yields Nothing and the
            ' LayerID access fails.
            insSkinExisting = CType(hasSkin.Item(lstLayer.Items(xCount)), SkinStructure)

            If insSkinExisting.LayerID = strCheck Then flg = False : Exit For

        Next

        Return flg

    End Function

    Private Sub cboTimeType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTimeType.SelectedIndexChanged

        ' Index 0 disables slide, reverse and synchronize. Any other time type enables slide and
        ' reverse, and synchronize is enabled except for TIME_TYPE.seconds_and_synchronization.
        If Me.cboTimeType.SelectedIndex = 0 Then
            Me.txtSlideY.Enabled = False
            Me.txtSlideX.Enabled = False
            Me.chkReverse.Enabled = False
            Me.chkSynchronize.Enabled = False
        Else
            If Me.cboTimeType.SelectedIndex = TIME_TYPE.seconds_and_synchronization Then
                Me.chkSynchronize.Enabled = False
            Else
                Me.chkSynchronize.Enabled = True
            End If
            Me.txtSlideY.Enabled = True
            Me.txtSlideX.Enabled = True
            Me.chkReverse.Enabled = True
        End If

        AllChanged()

    End Sub

    Private Sub cboImageID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboImageID.SelectedIndexChanged

        ' The preview is reset to a 1x1 bitmap before the loading and no-selection checks, so it
        ' is cleared even when the handler exits early.
        Me.picImage.Image = New Bitmap(1, 1)

        If flgLoading = True Then Exit Sub
        If Me.lstLayer.SelectedIndex = -1 Then Exit Sub

        ' Controls are first put into a common state and then narrowed for each kind of image
        ' below.
        Me.cboImageID.Enabled = True
        Me.cboAnimationID.Enabled = True
        Me.cboDigitalID.Enabled = True
        Me.txtX.Enabled = True
        Me.txtY.Enabled = True
        Me.btnTimeStart.Enabled = True
        Me.btnTimeEnd.Enabled = True
        Me.cboTimeType.Enabled = True
        Me.txtTimeRoll.Enabled = True
        Me.cboTextID.Enabled = True
        Me.chkDigitalConstraint.Enabled = False

        ' Date, time and weekday layers use a digital display, so animation and text are switched
        ' off. Setting cboAnimationID to 0 also raises its handler, which disables the animation
        ' type and enables random.
        If Me.cboImageID.Items.Item(Me.cboImageID.SelectedIndex) = "日付" Or _
        Me.cboImageID.Items.Item(Me.cboImageID.SelectedIndex) = "時刻" Or _
        Me.cboImageID.Items.Item(Me.cboImageID.SelectedIndex) = "曜日" Then

            Me.picImage.Image = Nothing

            Me.cboAnimationID.SelectedIndex = 0
            Me.cboAnimationType.SelectedIndex = 0

            Me.cboAnimationID.Enabled = False
            Me.cboTextID.Enabled = False

            Me.chkDigitalConstraint.Enabled = True

        ElseIf Me.cboImageID.Items.Item(Me.cboImageID.SelectedIndex) = "テキスト" Then

            ' Text layers keep the text combo but lose animation and digital, with the same reset
            ' of the animation combos.
            Me.picImage.Image = Nothing

            Me.cboAnimationID.SelectedIndex = 0
            Me.cboAnimationType.SelectedIndex = 0

            Me.cboAnimationID.Enabled = False
            Me.cboDigitalID.Enabled = False

        Else

            Me.cboDigitalID.Enabled = False
            Me.cboTextID.Enabled = False

            ' The empty first entry, or no selection, leaves the preview as the blank bitmap set
            ' at the top.
            If Me.cboImageID.SelectedIndex = -1 Or Me.cboImageID.SelectedIndex = 0 Then Exit Sub

            Dim bmpImage As Bitmap

            ' The bitmap shown is the one held in SkinImg, not a copy.
            bmpImage = CType(SkinImg.Item(Me.cboImageID.Items(Me.cboImageID.SelectedIndex)).Obj, Bitmap)

            ' Images wider or taller than 200 pixels are zoomed to fit. For example, 300x150 is
            ' zoomed, while 200x200 is shown at actual size.
            If bmpImage.Width > 200 Or bmpImage.Height > 200 Then
                Me.picImage.SizeMode = PictureBoxSizeMode.Zoom
            Else
                Me.picImage.SizeMode = PictureBoxSizeMode.Normal
            End If

            Me.picImage.Image = bmpImage
        End If

        AllChanged()

    End Sub

    Private Sub cboAnimationID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAnimationID.SelectedIndexChanged

        ' Animation and random exclude each other. Choosing an animation resets random to its
        ' empty entry and locks it, while the empty animation entry frees random and disables the
        ' animation type.
        If Me.cboAnimationID.SelectedIndex = 0 Then
            Me.cboAnimationType.Enabled = False
            Me.cboRandomID.Enabled = True
        Else
            Me.cboAnimationType.Enabled = True
            Me.cboRandomID.SelectedIndex = 0
            Me.cboRandomID.Enabled = False
        End If

        AllChanged()

    End Sub

End Class
End Namespace
