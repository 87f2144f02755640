' Wires the main skin-editor window's menus and buttons to the shared skin data. Each definition
' menu opens a modal sub-editor. For animations, digitals, randoms and texts it then rebuilds the
' matching ID combo box from its shared table and keeps the earlier choice by name. The autosave
' timer and the export routine read those tables, plus strBase, SkinImg and SkinSnd, to produce a
' Skin object or files on disk. The schedule buttons edit five start fields and five end fields
' through a time dialog, then redraw both labels together. Small helper pairs convert between the
' repeat and rotation combo texts and the SCHEDULED_TIME and TIME_TYPE values.
#Region "使用するモジュール"

Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Math


#End Region

Namespace SkinMaker
Partial Public Class SkinSetting
    Inherits System.Windows.Forms.Form

#Region "変数の定義"

    '追加済みのレイヤ

    '追加済みのアニメ

    '追加済みのランダム

    '追加済みのデジタル

    '追加済みのテキスト

    '基本情報

    '適切なID、弄る前のレイヤ

    '追加済みの画像ID

    '追加済みの音声ID

    Private sstSaveStructure As SkinStructure

    'レイヤー毎のスケジュール

#End Region

#Region "変数定義"

    'デジタルの定義
    Private Sub DefineDigital()
        ' ShowDialog blocks, so the combo refresh below runs only after the editor closes and sees
        ' any added, renamed or removed entries.
        frmDigital.ShowDialog()
        frmDigital.Close()
        ' With no selection, the blank entry at index 0 is chosen, so the Items lookup below gets
        ' a valid index; this needs the list to hold at least that entry.
        If cboDigitalID.SelectedIndex = -1 Then
            cboDigitalID.SelectedIndex = 0
        End If
        ' The selected name is read before Clear, which would discard it, so it can be restored
        ' after the rebuild.
        Dim strID As String = cboDigitalID.Items(cboDigitalID.SelectedIndex)
        Dim strKey As String
        cboDigitalID.Items.Clear()
        ' Index 0 is kept as the blank entry; cboRandomID_SelectedIndexChanged treats index 0 as
        ' nothing chosen.
        cboDigitalID.Items.Add("")
        For Each strKey In hasDigital.Keys
            cboDigitalID.Items.Add(hasDigital.Item(strKey).DigitalName)
        Next
        ' The new list follows hasDigital.Keys enumeration order, so the old choice is found again
        ' by name through SetComboBox rather than by position.
        cboDigitalID.SelectedIndex = SetComboBox(cboDigitalID, strID)
    End Sub

    'アニメの定義
    Private Sub DefineAnime()
        frmAnimation.ShowDialog()
        frmAnimation.Close()
        If cboAnimationID.SelectedIndex = -1 Then
            cboAnimationID.SelectedIndex = 0
        End If
        ' Same rebuild as for digitals: the name is saved, the list is refilled from hasAnime
        ' behind a blank first entry, and the choice is restored by name.
        Dim strID As String = cboAnimationID.Items(cboAnimationID.SelectedIndex)
        Dim strKey As String
        cboAnimationID.Items.Clear()
        cboAnimationID.Items.Add("")
        For Each strKey In hasAnime.Keys
            cboAnimationID.Items.Add(hasAnime.Item(strKey).AnimationName)
        Next
        cboAnimationID.SelectedIndex = SetComboBox(cboAnimationID, strID)
    End Sub

    'ランダムの編集
    Private Sub DefineRandom()
        frmRandom.ShowDialog()
        frmRandom.Close()
        If cboRandomID.SelectedIndex = -1 Then
            cboRandomID.SelectedIndex = 0
        End If
        ' Same rebuild, driven by hasRandom; restoring the selection also raises
        ' cboRandomID_SelectedIndexChanged, which enables or locks the animation combo.
        Dim strID As String = cboRandomID.Items(cboRandomID.SelectedIndex)
        Dim strKey As String
        cboRandomID.Items.Clear()
        cboRandomID.Items.Add("")
        For Each strKey In hasRandom.Keys
            cboRandomID.Items.Add(hasRandom.Item(strKey).RandomName)
        Next
        cboRandomID.SelectedIndex = SetComboBox(cboRandomID, strID)
    End Sub

    '基本情報の設定
    Private Sub DefineBase()
        ' saveSetting runs before oldName is cleared and the layer list is deselected, so the
        ' current layer's settings are stored before the base dialog opens.
        saveSetting()
        oldName = ""
        lstLayer.SelectedIndex = -1

        frmBase.ShowDialog()
        frmBase.Close()
    End Sub

    '画像の設定
    Private Sub DefineImage()
        ' Same preparation as DefineBase: settings are stored and the layer selection is cleared
        ' before the image dialog opens.
        saveSetting()
        oldName = ""
        lstLayer.SelectedIndex = -1

        frmConvertImage.ShowDialog()
        frmConvertImage.Close()

        ' The selection was cleared above, so the first layer is reselected afterwards; an empty
        ' list stays at -1.
        If lstLayer.Items.Count > 0 Then lstLayer.SelectedIndex = 0

    End Sub

    '文字列定義
    Private Sub DefineText()
        frmText.ShowDialog()
        frmText.Close()

        If cboTextID.SelectedIndex = -1 Then
            cboTextID.SelectedIndex = 0
        End If
        ' Same rebuild as the other ID combos, driven by hasText.
        Dim strID As String = cboTextID.Items(cboTextID.SelectedIndex)
        Dim strKey As String
        cboTextID.Items.Clear()
        cboTextID.Items.Add("")
        For Each strKey In hasText.Keys
            cboTextID.Items.Add(hasText.Item(strKey).TextName)
        Next
        cboTextID.SelectedIndex = SetComboBox(cboTextID, strID)
    End Sub

    Private Sub mnuMainFileLoad_Click( _
     ByVal sender As System.Object, ByVal e As System.EventArgs)
        FileLoad()
    End Sub

    Private Sub mnuMainFileSave_Click( _
     ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainFileSave.Click
        ' saveSetting comes first so the settings of the layer being edited are stored before
        ' FileSave runs.
        saveSetting()
        FileSave()
    End Sub

    Private Sub mnuMainFileExport_Click( _
     ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainFileExport.Click
        FileExport()
    End Sub

    Private Sub mnuMainDefineBase_Click( _
     ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainDefineBase.Click
        DefineBase()
    End Sub

    Private Sub mnuMainDefineImage_Click( _
     ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainDefineImage.Click
        DefineImage()
    End Sub

    Private Sub mnuMainDefineAnime_Click( _
     ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainDefineAnime.Click
        DefineAnime()
    End Sub

    Private Sub mnuMainDefineDigital_Click( _
     ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainDefineDigital.Click
        DefineDigital()
    End Sub

    Private Sub mnuMainDefineText_Click( _
     ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainDefineText.Click
        DefineText()
    End Sub

    Private Sub tmrAutoSave_Tick( _
     ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrAutoSave.Tick

        ' On every tick this builds a complete Skin from the shared tables and writes it to
        ' Backup.xml in the working directory, whether or not anything changed.
        Dim iCount As Integer
        Dim xslSkin As Skin
        Dim strAnimeID As String
        Dim strDigitalID As String
        Dim strTextID As String
        Dim strRandomID As String
        ' Each array is sized Count - 1, which is the upper bound in VB; an empty table gives -1,
        ' a zero-length array.
        Dim sstSkins(hasSkin.Keys.Count - 1) As SkinStructure
        Dim saiAnimes(hasAnime.Keys.Count - 1) As SkinAnimation
        Dim satDigitals(hasDigital.Keys.Count - 1) As SkinDigital
        Dim stTexts(hasText.Keys.Count - 1) As SkinText
        Dim srRandoms(hasRandom.Keys.Count - 1) As SkinRandom

        ' Layers are copied in reverse list order. With three list items, sstSkins(0) gets item 2,
        ' sstSkins(1) gets item 1 and sstSkins(2) gets item 0. This relies on lstLayer holding one
        ' entry per hasSkin key.
        For iCount = 0 To lstLayer.Items.Count - 1
            sstSkins(iCount) = _
             hasSkin.Item(lstLayer.Items(lstLayer.Items.Count - iCount - 1))
        Next iCount

        iCount = 0
        ' The other tables follow their own key enumeration order, with iCount as the running
        ' array index.
        For Each strAnimeID In hasAnime.Keys
            saiAnimes(iCount) = DirectCast(hasAnime.Item(strAnimeID), SkinAnimation)
            iCount += 1
        Next

        iCount = 0
        For Each strDigitalID In hasDigital.Keys
            satDigitals(iCount) = DirectCast(hasDigital.Item(strDigitalID), SkinDigital)
            iCount += 1
        Next

        iCount = 0
        For Each strTextID In hasText.Keys
            stTexts(iCount) = DirectCast(hasText.Item(strTextID), SkinText)
            iCount += 1
        Next

        iCount = 0
        For Each strRandomID In hasRandom.Keys
            srRandoms(iCount) = DirectCast(hasRandom.Item(strRandomID), SkinRandom)
            iCount += 1
        Next

        xslSkin = New Skin
        xslSkin.Base = strBase
        xslSkin.Skins = sstSkins
        xslSkin.Animation = saiAnimes
        xslSkin.Digital = satDigitals
        xslSkin.Text = stTexts
        xslSkin.Random = srRandoms

        xslSkin.SettingWrite("Backup.xml")

    End Sub

    Public Sub mnuPreview_Click( _
     ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPreview.Click
        ' The check mark is flipped first, and the new state decides whether the preview opens or
        ' closes.
        mnuPreview.Checked = Not (mnuPreview.Checked)
        If mnuPreview.Checked Then
            frmPreview.Show()
            ' A new preview takes the selected layer and its lock, as the first one did.
            If lstLayer.SelectedIndex <> -1 Then
                frmPreview.TemporaryLayer = TemporaryLayer()
                frmPreview.LayerLock = chkMoveLock.Checked
            End If
        Else
            ' Closing the preview here means the next check opens it again through Show.
            frmPreview.Close()
        End If
    End Sub

    Private Sub SDLink_LinkClicked( _
     ByVal sender As Object, _
     ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles SDLink.LinkClicked
        ' The link is marked visited and then opened through the shell's default handler.
        SDLink.LinkVisited = True
        Process.Start("http://skins.example")
    End Sub

    Private Sub mnuMenuEnd_Click( _
     ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMenuEnd.Click
        Me.Close()
    End Sub

    Private Sub MnuNewcheck_Click( _
     ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuNewcheck.Click
        Process.Start("http://files.skins.example/soft/skinmaker.html")
    End Sub

    Private Sub mnuTopmost_Click( _
     ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTopmost.Click
        ' The window's TopMost follows the menu's check state.
        mnuTopmost.Checked = Not (mnuTopmost.Checked)
        Me.TopMost = mnuTopmost.Checked
    End Sub

    Private Sub mnuToolTip_Click( _
     ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuToolTip.Click
        TooltipActive()
    End Sub

    Private Sub TooltipActive()
        ' Flips the menu check and copies the new state to the tooltips of this form and of every
        ' sub-editor, including the preview's ToolTip property, so all windows agree.
        mnuToolTip.Checked = Not (mnuToolTip.Checked)
        setToolTip.Active = mnuToolTip.Checked
        frmConvertImage.PixToolTip.Active = mnuToolTip.Checked
        frmBase.BasicToolTip.Active = mnuToolTip.Checked
        frmAnimation.AnimeToolTip.Active = mnuToolTip.Checked
        frmDigital.DigitalToolTip.Active = mnuToolTip.Checked
        frmSetTime.TimeToolTip.Active = mnuToolTip.Checked
        frmText.TextToolTip.Active = mnuToolTip.Checked
        frmRandom.RandomToolTip.Active = mnuToolTip.Checked
        frmPreview.ToolTip = mnuToolTip.Checked
    End Sub

    Private Sub mnuHelp_Click( _
    ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuHelp.Click
        ' The help file path is relative, so it is looked up from the working directory.
        Help.ShowHelp(Me, "help.chm")
    End Sub

    Private Sub mnuGadgetFileExport_Click( _
     ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuGadgetFileExport.Click
        Dim strObj As Object
        Dim bimTemp As Bitmap
        Dim aobTemp As AllObject
        Dim objTemp As Object
        Dim fwObj As IO.FileStream
        Dim bwObj As IO.BinaryWriter
        ' Export needs base information because the skin name becomes the output directory.
        If strBase.SkinName = "" Then
            MsgBox("基本情報が定義されていません")
            Exit Sub
        End If
        If MsgBox(strBase.SkinName & " ディレクトリを作って、全ファイルを出力してもよろしいですか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "確認") = MsgBoxResult.No Then Exit Sub

        ' An existing directory with the same name is deleted with all its contents and then
        ' recreated empty, so files from an earlier export never remain.
        If IO.Directory.Exists(strBase.SkinName) Then IO.Directory.Delete(strBase.SkinName, True)
        IO.Directory.CreateDirectory(strBase.SkinName)

        For Each strObj In SkinImg.Keys
            ' Entries under an empty key are skipped; each image is written as PNG, named by its
            ' Id.
            If strObj <> "" Then
                aobTemp = DirectCast(SkinImg.Item(strObj), AllObject)
                bimTemp = DirectCast(aobTemp.Obj, Bitmap)
                bimTemp.Save(IO.Path.Combine(strBase.SkinName, aobTemp.Id & ".png"), Imaging.ImageFormat.Png)
            End If
        Next

        For Each objTemp In SkinSnd.Keys
            If objTemp <> "" Then
                aobTemp = DirectCast(SkinSnd.Item(objTemp), AllObject)
                ' Each sound's Obj is written as raw bytes to Id.wav; FileMode.Create replaces any
                ' file of that name.
                fwObj = New IO.FileStream(strBase.SkinName & "\" & aobTemp.Id & ".wav", IO.FileMode.Create, IO.FileAccess.Write)
                bwObj = New IO.BinaryWriter(fwObj)
                bwObj.Write(aobTemp.Obj)
                bwObj.Close()
            End If
        Next

        ' Settings are stored and saved before Work.xml is copied in as Skin.xml. Copy without
        ' overwrite cannot meet an existing file, because the directory was just recreated empty.
        saveSetting()
        FileSave()
        IO.File.Copy("Work.xml", strBase.SkinName & "\Skin.xml")

    End Sub

    Private Sub btnTimeStart_Click( _
     ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles btnTimeStart.Click

        ' A fresh dialog is made on each click and seeded with the current start fields.
        Dim frmTimeDialog As New frmSetTime

        frmTimeDialog.strScheduleMonth = LayerTimeStartMonth
        frmTimeDialog.strScheduleDay = LayerTimeStartDay
        frmTimeDialog.strScheduleWeek = LayerTimeStartWeek
        frmTimeDialog.strScheduleHour = LayerTimeStart
        frmTimeDialog.strScheduleMinute = LayerTimeStartMinute
        frmTimeDialog.ShowDialog()

        ' Cancel leaves the start fields unchanged; the dialog is disposed on both paths.
        If frmTimeDialog.DialogResult = DialogResult.Cancel Then
            frmTimeDialog.Dispose()
            Exit Sub
        End If

        LayerTimeStartMonth = frmTimeDialog.strScheduleMonth
        LayerTimeStartDay = frmTimeDialog.strScheduleDay
        LayerTimeStartWeek = frmTimeDialog.strScheduleWeek
        LayerTimeStart = frmTimeDialog.strScheduleHour
        LayerTimeStartMinute = frmTimeDialog.strScheduleMinute
        frmTimeDialog.Dispose()

        ' Both labels are redrawn because the warning on one side depends on the other side's
        ' fields.
        CreateLayerTimeEnd()
        CreateLayerTimeStart()
        AllChanged()
    End Sub

    Private Sub btnTimeEnd_Click( _
     ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles btnTimeEnd.Click

        ' Mirror of btnTimeStart_Click for the five end fields.
        Dim frmTimeDialog As New frmSetTime

        frmTimeDialog.strScheduleMonth = LayerTimeEndMonth
        frmTimeDialog.strScheduleDay = LayerTimeEndDay
        frmTimeDialog.strScheduleWeek = LayerTimeEndWeek
        frmTimeDialog.strScheduleHour = LayerTimeEnd
        frmTimeDialog.strScheduleMinute = LayerTimeEndMinute
        frmTimeDialog.ShowDialog()

        If frmTimeDialog.DialogResult = DialogResult.Cancel Then
            frmTimeDialog.Dispose()
            Exit Sub
        End If

        LayerTimeEndMonth = frmTimeDialog.strScheduleMonth
        LayerTimeEndDay = frmTimeDialog.strScheduleDay
        LayerTimeEndWeek = frmTimeDialog.strScheduleWeek
        LayerTimeEnd = frmTimeDialog.strScheduleHour
        LayerTimeEndMinute = frmTimeDialog.strScheduleMinute
        frmTimeDialog.Dispose()

        CreateLayerTimeEnd()
        CreateLayerTimeStart()
        AllChanged()
    End Sub

    Private Sub CreateLayerTimeStart()
        Dim isInvalid As Boolean
        ' A side counts as unset when all five of its fields are -1. The start label turns bold
        ' red when the start is unset but the end is not. For example, a start with all five at -1
        ' and an end hour of 9 shows red.
        lblLayerTimeStart.Text = CreateLayerTimeString(LayerTimeStartMonth, LayerTimeStartDay, LayerTimeStartWeek, LayerTimeStart, LayerTimeStartMinute)

        isInvalid = False
        ' And does not short-circuit, so all five comparisons are evaluated every time.
        If LayerTimeStartMonth = -1 And LayerTimeStartDay = -1 And LayerTimeStartWeek = -1 And LayerTimeStart = -1 And LayerTimeStartMinute = -1 Then
            If Not (LayerTimeEndMonth = -1 And LayerTimeEndDay = -1 And LayerTimeEndWeek = -1 And LayerTimeEnd = -1 And LayerTimeEndMinute = -1) Then
                isInvalid = True
            End If
        End If

        If isInvalid Then
            lblLayerTimeStart.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
            lblLayerTimeStart.ForeColor = Color.Red
        Else
            lblLayerTimeStart.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
            lblLayerTimeStart.ForeColor = Color.Black
        End If

    End Sub

    Private Sub CreateLayerTimeEnd()
        Dim isInvalid As Boolean
        ' Mirror of CreateLayerTimeStart: the end label turns bold red when the end is unset but
        ' the start has any field set.
        lblLayerTimeEnd.Text = CreateLayerTimeString(LayerTimeEndMonth, LayerTimeEndDay, LayerTimeEndWeek, LayerTimeEnd, LayerTimeEndMinute)

        isInvalid = False
        If LayerTimeEndMonth = -1 And LayerTimeEndDay = -1 And LayerTimeEndWeek = -1 And LayerTimeEnd = -1 And LayerTimeEndMinute = -1 Then
            If Not (LayerTimeStartMonth = -1 And LayerTimeStartDay = -1 And LayerTimeStartWeek = -1 And LayerTimeStart = -1 And LayerTimeStartMinute = -1) Then
                isInvalid = True
            End If
        End If

        If isInvalid Then
            lblLayerTimeEnd.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
            lblLayerTimeEnd.ForeColor = Color.Red
        Else
            lblLayerTimeEnd.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
            lblLayerTimeEnd.ForeColor = Color.Black
        End If

    End Sub

    Private Function CreateLayerTimeString(ByVal LayerTimeMonth As Object, ByVal LayerTimeDay As Object, ByVal LayerTimeWeek As Object, ByVal LayerTime As Object, ByVal LayerTimeMinute As Object) As String
        Dim returnString As String = ""
        returnString = returnString & IIf(LayerTimeMonth = -1, "**", LayerTimeMonth) & "/"
        returnString = returnString & IIf(LayerTimeDay = -1, "**", LayerTimeDay) & " ("
        If LayerTimeWeek = -1 Then
            returnString = returnString & "***) "
        Else
            ' A week value other than -1 is used as an index into strWeekList.
            returnString = returnString & strWeekList(LayerTimeWeek) & ") "
        End If
        returnString = returnString & IIf(LayerTime = -1, "**", LayerTime) & ":"
        returnString = returnString & IIf(LayerTimeMinute = -1, "**", LayerTimeMinute)
        Return returnString
    End Function

#End Region

    Private Sub mnuLayerCopy_Click( _
                              ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) Handles mnuLayerCopy.Click, mnuMainLayerCopy.Click

        Dim intIndex As Integer
        Dim objKey As Object

        ' Shared by the context menu and the main menu; with no selected layer, nothing is copied.
        intIndex = lstLayer.SelectedIndex
        If intIndex = -1 Then Exit Sub

        objKey = lstLayer.Items(lstLayer.SelectedIndex)
        sstSaveStructure = hasSkin.Item(objKey)

    End Sub

    Private Sub mnuLayerPaste_Click( _
                              ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) Handles mnuLayerPaste.Click, mnuMainLayerPaste.Click

        Dim sstTemp As SkinStructure
        Dim strTemp As String

        ' Paste does nothing until something has been copied.
        If IsNothing(sstSaveStructure) Then Exit Sub

        ' AddLayer supplies the new layer's ID; a Nothing result ends the paste.
        strTemp = AddLayer()
        If IsNothing(strTemp) Then Exit Sub

        sstTemp = sstSaveStructure.Clone

        ' The entry AddLayer stored under the new ID is replaced by the clone, with LayerID
        ' changed to match. Remove comes first so that Add does not meet an existing key.
        hasSkin.Remove(strTemp)
        sstTemp.LayerID = strTemp
        hasSkin.Add(strTemp, sstTemp)

    End Sub

    Private Sub mnuMainDefineRandom_Click( _
     ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainDefineRandom.Click
        DefineRandom()
    End Sub

    Private Sub cboRandomID_SelectedIndexChanged( _
                                        ByVal sender As Object, _
                                        ByVal e As System.EventArgs) Handles cboRandomID.SelectedIndexChanged

        ' The blank random entry at index 0 re-enables the animation combo. Any other random
        ' choice forces the animation back to blank and locks it, so a layer never carries both.
        If cboRandomID.SelectedIndex = 0 Then
            cboAnimationID.Enabled = True

        Else
            cboAnimationID.SelectedIndex = 0
            cboAnimationID.Enabled = False
        End If

        AllChanged()

    End Sub

    Private Function RepeatType2SCHEDULED_TIME(ByVal cbo As ComboBox) As Integer
        ' Maps the combo's display text to a SCHEDULED_TIME value; no selection or an unknown text
        ' leaves the default of 0.
        RepeatType2SCHEDULED_TIME = 0
        Select Case cbo.SelectedItem
            Case "繰り返し" : Return SCHEDULED_TIME.repeat
            Case "３０秒に一度" : Return SCHEDULED_TIME.once_every_30_second
            Case "１分に一度" : Return SCHEDULED_TIME.once_every_1_minutes
            Case "５分に一度" : Return SCHEDULED_TIME.once_every_5_minutes
            Case "１０分に一度" : Return SCHEDULED_TIME.once_every_10_minutes
            Case "１５分に一度" : Return SCHEDULED_TIME.once_every_15_minutes
            Case "３０分に一度" : Return SCHEDULED_TIME.once_every_30_minutes
            Case "１時間に一度" : Return SCHEDULED_TIME.once_every_1_hour
            Case "一度だけ（開始時）" : Return SCHEDULED_TIME.once
            Case "一度だけ（開始・起動時）"
                Return SCHEDULED_TIME.once_and_start_up
        End Select
    End Function

    Private Function SCHEDULED_TIME2RepeatType( _
     ByVal cbo As ComboBox, ByVal int As Integer) As Integer
        ' Finds the combo index whose text matches the value's label. If several match, the last
        ' one wins; if none match, the result is 0.
        SCHEDULED_TIME2RepeatType = 0
        Dim strRepeatType As String = SCHEDULED_TIME2RepeatTypeString(int)
        Dim idx As Integer
        For idx = 0 To cbo.Items.Count - 1
            If cbo.Items(idx) = strRepeatType Then
                SCHEDULED_TIME2RepeatType = idx
            End If
        Next
    End Function

    Private Function SCHEDULED_TIME2RepeatTypeString(ByVal int As Integer) As String
        ' Inverse of RepeatType2SCHEDULED_TIME; an unknown value returns an empty string.
        SCHEDULED_TIME2RepeatTypeString = ""
        Select Case int
            Case SCHEDULED_TIME.repeat : Return "繰り返し"
            Case SCHEDULED_TIME.once_every_30_second : Return "３０秒に一度"
            Case SCHEDULED_TIME.once_every_1_minutes : Return "１分に一度"
            Case SCHEDULED_TIME.once_every_5_minutes : Return "５分に一度"
            Case SCHEDULED_TIME.once_every_10_minutes : Return "１０分に一度"
            Case SCHEDULED_TIME.once_every_15_minutes : Return "１５分に一度"
            Case SCHEDULED_TIME.once_every_30_minutes : Return "３０分に一度"
            Case SCHEDULED_TIME.once_every_1_hour : Return "１時間に一度"
            Case SCHEDULED_TIME.once : Return "一度だけ（開始時）"
            Case SCHEDULED_TIME.once_and_start_up
                Return "一度だけ（開始・起動時）"
        End Select
    End Function

    Private Function TimeType2TIME_TYPE(ByVal cbo As ComboBox) As Integer
        ' Maps the rotation combo's text to a TIME_TYPE value; an unmatched text or no selection
        ' returns 0.
        TimeType2TIME_TYPE = 0
        Select Case cbo.SelectedItem
            Case "回転しない" : Return TIME_TYPE.none
            Case "月と同期" : Return TIME_TYPE.month_and_synchronization
            Case "日と同期" : Return TIME_TYPE.day_and_synchronization
            Case "曜日と同期" : Return TIME_TYPE.week_and_synchronization
            Case "時と同期(12h)" : Return TIME_TYPE.hour12_and_synchronization
            Case "分と同期" : Return TIME_TYPE.minute_and_synchronization
            Case "秒と同期" : Return TIME_TYPE.seconds_and_synchronization
            Case "時と同期(24h)" : Return TIME_TYPE.hour24_and_synchronization
        End Select
    End Function

    Private Function TIME_TYPE2TimeType( _
     ByVal cbo As ComboBox, ByVal int As Integer) As Integer
        ' Same lookup as SCHEDULED_TIME2RepeatType, but for rotation labels: the last matching
        ' index, or 0.
        TIME_TYPE2TimeType = 0
        Dim strTimeType As String = TIME_TYPE2TimeTypeString(int)
        Dim idx As Integer
        For idx = 0 To cbo.Items.Count - 1
            If cbo.Items(idx) = strTimeType Then
                TIME_TYPE2TimeType = idx
            End If
        Next
    End Function

    Private Function TIME_TYPE2TimeTypeString(ByVal int As Integer) As String
        ' Inverse of TimeType2TIME_TYPE; an unknown value returns an empty string.
        TIME_TYPE2TimeTypeString = ""
        Select Case int
            Case TIME_TYPE.none : Return "回転しない"
            Case TIME_TYPE.month_and_synchronization : Return "月と同期"
            Case TIME_TYPE.day_and_synchronization : Return "日と同期"
            Case TIME_TYPE.week_and_synchronization : Return "曜日と同期"
            Case TIME_TYPE.hour12_and_synchronization : Return "時と同期(12h)"
            Case TIME_TYPE.minute_and_synchronization : Return "分と同期"
            Case TIME_TYPE.seconds_and_synchronization : Return "秒と同期"
            Case TIME_TYPE.hour24_and_synchronization : Return "時と同期(24h)"
        End Select
    End Function

    Private Sub mnuSound_Click( _
                              ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) Handles mnuSound.Click

        ' A new sound settings dialog is made on each click; its result is not read here.
        Dim fsDialog As New frmSoundSetting

        fsDialog.ShowDialog()

    End Sub

End Class
End Namespace
