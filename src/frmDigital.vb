' Edits a name-keyed Hashtable of SkinDigital entries that it shares with SkinSetting, and
' previews the images chosen for one entry. Selecting a name in the list first calls saveSetting,
' which writes the controls back into the entry named by oldName. It then loads the new entry into
' 20 image combo boxes, 18 display check boxes and a zero-format radio group. Adding, renaming and
' deleting keep the list box and the table in step and refuse names already in use. Each image
' combo change rebuilds the preview bitmap from SkinSetting.SkinImg.
Option Explicit On
Namespace SkinMaker
Public Class frmDigital
    ''' <summary>
    ''' Holds the same Hashtable object as SkinSetting.hasDigital once the form has loaded, so edits
    ''' land in the shared table at once. Keys are entry names, and each value is the SkinDigital
    ''' with that DigitalName.
    ''' </summary>
    Public hasDigital As New Hashtable
    ''' <summary>
    ''' Key of the entry whose values the controls currently show, and so the entry saveSetting
    ''' writes to. An empty string means no entry is bound and saveSetting writes nothing.
    ''' </summary>
    Public oldName As String = ""

    ''' <summary>
    ''' Digit images indexed by face value, so bmpNum(1) comes from cboImage_1ID and bmpNum(0) from
    ''' cboImage_0ID. Only indexes 0 to 9 are filled or read.
    ''' </summary>
    Dim bmpNum(10) As Bitmap
    ''' <summary>
    ''' Weekday images, where index 0 is Monday and index 6 is Sunday. Only indexes 0 to 6 are
    ''' filled or read.
    ''' </summary>
    Dim bmpWeek(7) As Bitmap
    ''' <summary>
    ''' Separator images, drawn in the second preview row after the weekdays.
    ''' </summary>
    Dim bmpDot As Bitmap
    Dim bmpColon As Bitmap
    Dim bmpSlash As Bitmap

    ''' <summary>
    ''' Reassigned to SkinSetting.SkinImg on every image combo change, so preview lookups always use
    ''' the current image table.
    ''' </summary>
    Dim SkinImg As New Hashtable

#Region " Button Process "

    ''' <summary>
    ''' saveSetting runs before closing so that edits to the selected entry are stored in the table
    ''' that frmDigital_Disposed hands back.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        saveSetting()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub mnuAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAdd.Click
        lstDigiAdd()
    End Sub

    Private Sub btnAddLayer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddLayer.Click
        lstDigiAdd()
    End Sub

    ''' <summary>
    ''' Asks for a new name through frmName and adds it to both the list box and hasDigital under
    ''' the same string. The new SkinDigital is given only its name. chkExisting returns False when
    ''' the name is already taken, so that case ends in a message and nothing is added.
    ''' </summary>
    Private Sub lstDigiAdd()

        Dim frm As New frmName
        Dim objDigit As SkinDigital

        '-- 新規IDの入力
        frm.ShowDialog()

        '-- 入力をキャンセルされた場合、処理無しで戻る
        If frm.DialogResult = System.Windows.Forms.DialogResult.Cancel Then Exit Sub

        '-- 重複チェックをし、ダメならば戻る
        If chkExisting(frm.txtLayerName.Text) = False Then
            MsgBox("そのIDは既存です" & vbCrLf & "追加は取り消されました")
            Exit Sub
        End If

        '-- 追加
        lstDigitalID.Items.Add(frm.txtLayerName.Text)

        ' Every field other than DigitalName keeps the default SkinDigital gives it. The new entry
        ' is not selected, so the controls still show the previous entry.
        objDigit = New SkinDigital
        objDigit.DigitalName = frm.txtLayerName.Text
        hasDigital.Add(frm.txtLayerName.Text, objDigit)

    End Sub

    ''' <summary>
    ''' Renames the selected entry in place. The SkinDigital object is kept and only its key and
    ''' DigitalName change.
    ''' </summary>
    Private Sub mnuChn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuChn.Click
        Dim frm As New frmName
        Dim objDigit As SkinDigital
        Dim strOldName As String
        Dim intOldIndex As Integer

        intOldIndex = lstDigitalID.SelectedIndex
        ' -1 means nothing is selected.
        If intOldIndex = -1 Then Exit Sub
        ' The list text doubles as the Hashtable key, so this string is used to find the entry.
        strOldName = lstDigitalID.Items(lstDigitalID.SelectedIndex)

        frm.txtLayerName.Text = CStr(lstDigitalID.Items(intOldIndex))
        frm.ShowDialog()
        If frm.DialogResult = System.Windows.Forms.DialogResult.Cancel Then Exit Sub

        '-- 重複チェックをし、ダメならば戻る
        If chkExisting(frm.txtLayerName.Text) = False Then
            MsgBox("そのIDは既存です" & vbCrLf & "変更は取り消されました")
            Exit Sub
        End If

        ' A Hashtable key cannot be changed, so the object is removed under its old key and added
        ' again under the new one, after its DigitalName has been updated.
        objDigit = CType(hasDigital.Item(strOldName), SkinDigital)
        hasDigital.Remove(strOldName)

        objDigit.DigitalName = frm.txtLayerName.Text
        hasDigital.Add(frm.txtLayerName.Text, objDigit)
        ' oldName moves to the new key before the list box is touched. A saveSetting triggered by
        ' the reselection below therefore writes to the renamed entry and not to a key that no
        ' longer exists.
        oldName = frm.txtLayerName.Text

        ' Removing the item and inserting the new name at the same index keeps the entry's
        ' position in the list.
        lstDigitalID.Items.RemoveAt(intOldIndex)
        lstDigitalID.Items.Insert(intOldIndex, frm.txtLayerName.Text)
        ' Reselecting the renamed item keeps the editor bound to it.
        lstDigitalID.SelectedIndex = intOldIndex

    End Sub

    Private Sub mnuDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDel.Click
        lstDigiDel()
    End Sub

    Private Sub lstDigitalID_keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstDigitalID.KeyDown
        If e.KeyCode = Keys.Delete Then
            lstDigiDel()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected entry after a Yes/No confirmation. Nothing happens when no item is
    ''' selected or the answer is No.
    ''' </summary>
    Private Sub lstDigiDel()
        Dim diaReturn As MsgBoxResult
        Dim intIndex As Integer

        intIndex = lstDigitalID.SelectedIndex
        If intIndex = -1 Then Exit Sub
        diaReturn = MsgBox(lstDigitalID.Items(intIndex) & "を消してもよろしいですか", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "確認")

        If diaReturn = MsgBoxResult.Yes Then
            ' The list text is the key, so this removes the matching SkinDigital from the table.
            hasDigital.Remove(lstDigitalID.Items(intIndex))
            lstDigitalID.Items.RemoveAt(intIndex)
            ' Hashtable.Item returns Nothing for a missing key. Clearing oldName keeps a later
            ' saveSetting from writing through the deleted key.
            oldName = ""
        End If

    End Sub

    Private Sub btnDeleteLayer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteLayer.Click
        lstDigiDel()
    End Sub

#End Region

    ''' <summary>
    ''' Returns True when the name is free and False when an existing entry already has that
    ''' DigitalName. It walks the list box rather than the table, looking up each listed name as a
    ''' key.
    ''' </summary>
    Private Function chkExisting(ByVal strCheck As String) As Boolean

        Dim i As Integer = 0
        Dim chkDigit As SkinDigital
        Dim blnReturn As Boolean = True

        For i = 0 To lstDigitalID.Items.Count - 1
            ' This relies on every listed name being a key in hasDigital, which the add, rename
            ' and delete paths keep true.
            chkDigit = CType(hasDigital.Item(lstDigitalID.Items(i)), SkinDigital)
            If chkDigit.DigitalName = strCheck Then
                blnReturn = False
                Exit For
            End If
        Next

        Return blnReturn
    End Function


    ''' <summary>
    ''' Switching entries is a two-step swap. First, saveSetting stores the controls into the entry
    ''' still named by oldName. Then oldName moves to the new selection and its values are loaded
    ''' into the controls.
    ''' </summary>
    Private Sub lstDigitalID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstDigitalID.SelectedIndexChanged
        If lstDigitalID.SelectedIndex = -1 Then
            Exit Sub
        End If

        ' This must come before oldName changes and before the controls are overwritten, or the
        ' previous entry's unsaved edits would be lost.
        saveSetting()

        Dim objDigit As SkinDigital

        objDigit = CType(hasDigital.Item(lstDigitalID.Items(lstDigitalID.SelectedIndex)), SkinDigital)

        oldName = CStr(lstDigitalID.Items(lstDigitalID.SelectedIndex))

        ' SetComboBox returns 0, the blank "no image" item, when the stored Id is not in the list.
        ' Each assignment can fire cboImageChanged, which rebuilds the preview.
        cboImage_1ID.SelectedIndex = SetComboBox(cboImage_1ID, objDigit.DigitalImage_1ID)
        cboImage_2ID.SelectedIndex = SetComboBox(cboImage_2ID, objDigit.DigitalImage_2ID)
        cboImage_3ID.SelectedIndex = SetComboBox(cboImage_3ID, objDigit.DigitalImage_3ID)
        cboImage_4ID.SelectedIndex = SetComboBox(cboImage_4ID, objDigit.DigitalImage_4ID)
        cboImage_5ID.SelectedIndex = SetComboBox(cboImage_5ID, objDigit.DigitalImage_5ID)
        cboImage_6ID.SelectedIndex = SetComboBox(cboImage_6ID, objDigit.DigitalImage_6ID)
        cboImage_7ID.SelectedIndex = SetComboBox(cboImage_7ID, objDigit.DigitalImage_7ID)
        cboImage_8ID.SelectedIndex = SetComboBox(cboImage_8ID, objDigit.DigitalImage_8ID)
        cboImage_9ID.SelectedIndex = SetComboBox(cboImage_9ID, objDigit.DigitalImage_9ID)
        cboImage_0ID.SelectedIndex = SetComboBox(cboImage_0ID, objDigit.DigitalImage_0ID)
        cboImage_DotID.SelectedIndex = SetComboBox(cboImage_DotID, objDigit.DigitalImage_DotID)
        cboImage_ColonID.SelectedIndex = SetComboBox(cboImage_ColonID, objDigit.DigitalImage_ColonID)
        cboImage_SlashID.SelectedIndex = SetComboBox(cboImage_SlashID, objDigit.DigitalImage_SlashID)
        cboImage_MondayID.SelectedIndex = SetComboBox(cboImage_MondayID, objDigit.DigitalImage_MondayID)
        cboImage_TuesdayID.SelectedIndex = SetComboBox(cboImage_TuesdayID, objDigit.DigitalImage_TuesdayID)
        cboImage_WednesdayID.SelectedIndex = SetComboBox(cboImage_WednesdayID, objDigit.DigitalImage_WednesdayID)
        cboImage_ThursdayID.SelectedIndex = SetComboBox(cboImage_ThursdayID, objDigit.DigitalImage_ThursdayID)
        cboImage_FridayID.SelectedIndex = SetComboBox(cboImage_FridayID, objDigit.DigitalImage_FridayID)
        cboImage_SaturdayID.SelectedIndex = SetComboBox(cboImage_SaturdayID, objDigit.DigitalImage_SaturdayID)
        cboImage_SundayID.SelectedIndex = SetComboBox(cboImage_SundayID, objDigit.DigitalImage_SundayID)
        chkYear4.Checked = objDigit.Display_Year4
        chkYear3.Checked = objDigit.Display_Year3
        chkYear2.Checked = objDigit.Display_Year2
        chkYear1.Checked = objDigit.Display_Year1
        chkSlash1.Checked = objDigit.Display_Slash1
        chkMonth2.Checked = objDigit.Display_Month2
        chkMonth1.Checked = objDigit.Display_Month1
        chkSlash2.Checked = objDigit.Display_Slash2
        chkDay2.Checked = objDigit.Display_Day2
        chkDay1.Checked = objDigit.Display_Day1
        chkHour2.Checked = objDigit.Display_Hour2
        chkHour1.Checked = objDigit.Display_Hour1
        chkColon1.Checked = objDigit.Display_Colon1
        chkMinute2.Checked = objDigit.Display_Minute2
        chkMinute1.Checked = objDigit.Display_Minute1
        chkColon2.Checked = objDigit.Display_Colon2
        chkSecond2.Checked = objDigit.Display_Second2
        chkSecond1.Checked = objDigit.Display_Second1
        ' Values other than 0, 1 and 2 match no case, so the radio buttons keep whatever state
        ' they had before.
        Select Case objDigit.ZeroFormatType
            Case 0
                radZeroFormatType0.Checked = True
            Case 1
                radZeroFormatType1.Checked = True
            Case 2
                radZeroFormatType2.Checked = True
        End Select

    End Sub

    ''' <summary>
    ''' Copies every image choice, display flag and zero format from the controls into the
    ''' SkinDigital named by oldName. It then marks the skin as changed. It is called from OK and
    ''' before every change of selection.
    ''' </summary>
    Public Sub saveSetting()

        ' With no bound entry there is nothing to write, but the flgChange line below still runs.
        If oldName <> "" Then

            Dim objDigit As SkinDigital

            objDigit = CType(hasDigital.Item(oldName), SkinDigital)
            ' CStr of the blank first item gives an empty string, which is how "no image" is
            ' stored. SetComboBox maps it back to index 0 when the entry is loaded.
            objDigit.DigitalImage_1ID = CStr(cboImage_1ID.SelectedItem)
            objDigit.DigitalImage_2ID = CStr(cboImage_2ID.SelectedItem)
            objDigit.DigitalImage_3ID = CStr(cboImage_3ID.SelectedItem)
            objDigit.DigitalImage_4ID = CStr(cboImage_4ID.SelectedItem)
            objDigit.DigitalImage_5ID = CStr(cboImage_5ID.SelectedItem)
            objDigit.DigitalImage_6ID = CStr(cboImage_6ID.SelectedItem)
            objDigit.DigitalImage_7ID = CStr(cboImage_7ID.SelectedItem)
            objDigit.DigitalImage_8ID = CStr(cboImage_8ID.SelectedItem)
            objDigit.DigitalImage_9ID = CStr(cboImage_9ID.SelectedItem)
            objDigit.DigitalImage_0ID = CStr(cboImage_0ID.SelectedItem)
            objDigit.DigitalImage_DotID = CStr(cboImage_DotID.SelectedItem)
            objDigit.DigitalImage_ColonID = CStr(cboImage_ColonID.SelectedItem)
            objDigit.DigitalImage_SlashID = CStr(cboImage_SlashID.SelectedItem)
            objDigit.DigitalImage_MondayID = CStr(cboImage_MondayID.SelectedItem)
            objDigit.DigitalImage_TuesdayID = CStr(cboImage_TuesdayID.SelectedItem)
            objDigit.DigitalImage_WednesdayID = CStr(cboImage_WednesdayID.SelectedItem)
            objDigit.DigitalImage_ThursdayID = CStr(cboImage_ThursdayID.SelectedItem)
            objDigit.DigitalImage_FridayID = CStr(cboImage_FridayID.SelectedItem)
            objDigit.DigitalImage_SaturdayID = CStr(cboImage_SaturdayID.SelectedItem)
            objDigit.DigitalImage_SundayID = CStr(cboImage_SundayID.SelectedItem)
            objDigit.Display_Year4 = chkYear4.Checked
            objDigit.Display_Year3 = chkYear3.Checked
            objDigit.Display_Year2 = chkYear2.Checked
            objDigit.Display_Year1 = chkYear1.Checked
            objDigit.Display_Slash1 = chkSlash1.Checked
            objDigit.Display_Month2 = chkMonth2.Checked
            objDigit.Display_Month1 = chkMonth1.Checked
            objDigit.Display_Slash2 = chkSlash2.Checked
            objDigit.Display_Day2 = chkDay2.Checked
            objDigit.Display_Day1 = chkDay1.Checked
            objDigit.Display_Hour2 = chkHour2.Checked
            objDigit.Display_Hour1 = chkHour1.Checked
            objDigit.Display_Colon1 = chkColon1.Checked
            objDigit.Display_Minute2 = chkMinute2.Checked
            objDigit.Display_Minute1 = chkMinute1.Checked
            objDigit.Display_Colon2 = chkColon2.Checked
            objDigit.Display_Second2 = chkSecond2.Checked
            objDigit.Display_Second1 = chkSecond1.Checked
            ' Radio button 1 gives 1 and radio button 2 gives 2. Any other state, including radio
            ' button 0 or none checked, is stored as 0.
            If radZeroFormatType1.Checked = True Then
                objDigit.ZeroFormatType = 1
            ElseIf radZeroFormatType2.Checked = True Then
                objDigit.ZeroFormatType = 2
            Else
                objDigit.ZeroFormatType = 0
            End If

        End If

        ' This runs even when oldName is empty, so any call marks the skin as changed.
        SkinSetting.flgChange = True
    End Sub

    ''' <summary>
    ''' Assigns the working table back to SkinSetting whichever button closed the form. Cancel
    ''' therefore does not undo edits already saved into the entries.
    ''' </summary>
    Private Sub frmDigital_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        SkinSetting.hasDigital = hasDigital
    End Sub

    Private Sub frmDigital_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This assignment shares the Hashtable object rather than copying it, so changes made here
        ' are seen through SkinSetting.hasDigital.
        hasDigital = SkinSetting.hasDigital

        Dim strKey As String
        lstDigitalID.Items.Clear()
        ' The list shows each entry's DigitalName, not its key. Later lookups by list text rely on
        ' the two being equal. The order follows Hashtable enumeration, which is not sorted.
        For Each strKey In hasDigital.Keys
            lstDigitalID.Items.Add(hasDigital(strKey).DigitalName)
        Next

        ' Each combo is filled before any entry is selected, so SetComboBox can find the stored
        ' Ids when the first entry loads.
        CreateImageComboBox(cboImage_1ID)
        CreateImageComboBox(cboImage_2ID)
        CreateImageComboBox(cboImage_3ID)
        CreateImageComboBox(cboImage_4ID)
        CreateImageComboBox(cboImage_5ID)
        CreateImageComboBox(cboImage_6ID)
        CreateImageComboBox(cboImage_7ID)
        CreateImageComboBox(cboImage_8ID)
        CreateImageComboBox(cboImage_9ID)
        CreateImageComboBox(cboImage_0ID)
        CreateImageComboBox(cboImage_DotID)
        CreateImageComboBox(cboImage_SlashID)
        CreateImageComboBox(cboImage_ColonID)
        CreateImageComboBox(cboImage_MondayID)
        CreateImageComboBox(cboImage_TuesdayID)
        CreateImageComboBox(cboImage_WednesdayID)
        CreateImageComboBox(cboImage_ThursdayID)
        CreateImageComboBox(cboImage_FridayID)
        CreateImageComboBox(cboImage_SaturdayID)
        CreateImageComboBox(cboImage_SundayID)

        ' Index 0 is the blank item, so every preview slot starts empty.
        cboImage_1ID.SelectedIndex = 0
        cboImage_2ID.SelectedIndex = 0
        cboImage_3ID.SelectedIndex = 0
        cboImage_4ID.SelectedIndex = 0
        cboImage_5ID.SelectedIndex = 0
        cboImage_6ID.SelectedIndex = 0
        cboImage_7ID.SelectedIndex = 0
        cboImage_8ID.SelectedIndex = 0
        cboImage_9ID.SelectedIndex = 0
        cboImage_0ID.SelectedIndex = 0
        cboImage_DotID.SelectedIndex = 0
        cboImage_ColonID.SelectedIndex = 0
        cboImage_SlashID.SelectedIndex = 0
        cboImage_MondayID.SelectedIndex = 0
        cboImage_TuesdayID.SelectedIndex = 0
        cboImage_WednesdayID.SelectedIndex = 0
        cboImage_ThursdayID.SelectedIndex = 0
        cboImage_FridayID.SelectedIndex = 0
        cboImage_SaturdayID.SelectedIndex = 0
        cboImage_SundayID.SelectedIndex = 0

        '定義が一件も無かったら、一件追加
        If lstDigitalID.Items.Count = 0 Then
            ' An empty table cannot be edited, so the add prompt opens right away.
            MsgBox("Digital情報が未設定なので、一件追加します")
            mnuAdd_Click(New Object, New EventArgs)
        End If

        '-- キャンセルされたらアウト
        If lstDigitalID.Items.Count = 0 Then
            ' If the user cancels the add prompt, the table is still empty and the dialog closes
            ' with Cancel.
            Cancel_Button_Click(New Object, New EventArgs)
        Else
            ' Selecting the first entry runs lstDigitalID_SelectedIndexChanged. oldName is still
            ' empty at that point, so nothing is written. flgChange is still set, so just opening
            ' the form marks the skin as changed.
            lstDigitalID.SelectedIndex = 0
        End If

        ' Tooltips follow the tooltip menu check on SkinSetting at load time only.
        DigitalToolTip.Active = SkinSetting.mnuToolTip.Checked

    End Sub

    ''' <summary>
    ''' Rebuilds a combo as a blank "no image" item at index 0, followed by the Id of each SkinImg
    ''' entry. cboImageChanged and SetComboBox both depend on the blank item sitting at index 0.
    ''' </summary>
    Private Sub CreateImageComboBox(ByVal cboParam As ComboBox)
        cboParam.Items.Clear()
        cboParam.Items.Add("")

        Dim strKey As String
        For Each strKey In SkinSetting.SkinImg.Keys
            ' The combo shows Ids, while cboImageChanged uses the selected Id as a key into
            ' SkinImg. Previews therefore assume each SkinImg key equals its entry's Id.
            cboParam.Items.Add(SkinSetting.SkinImg(strKey).Id)

        Next
    End Sub


    Private Sub picImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picImage.Click

    End Sub

    ''' <summary>
    ''' Lays out all selected images on one bitmap. Digits 1 to 9 then 0 go left to right in the top
    ''' row. Monday to Sunday, then slash, dot and colon, go in the row below. Unset images are
    ''' skipped and take no space.
    ''' </summary>
    Private Function CreateBitmap() As Bitmap
        Dim bmpApp As Drawing.Bitmap

        Dim g As Graphics

        ' The sizes start at 1, so an empty row still has a 1-pixel extent. With no images set at
        ' all, the result is 1 pixel wide and 2 pixels high.
        Dim intNumWidth As Integer = 1
        Dim intNumHeight As Integer = 1
        Dim intWeekWidth As Integer = 1
        Dim intWeekHeight As Integer = 1


        ' The top row's width is the sum of the digit widths plus 1, and its height is the tallest
        ' digit.
        If Not IsNothing(bmpNum(1)) Then
            intNumWidth = intNumWidth + bmpNum(1).Width
            If intNumHeight < bmpNum(1).Height Then
                intNumHeight = bmpNum(1).Height
            End If
        End If
        If Not IsNothing(bmpNum(2)) Then
            intNumWidth = intNumWidth + bmpNum(2).Width
            If intNumHeight < bmpNum(2).Height Then
                intNumHeight = bmpNum(2).Height
            End If
        End If
        If Not IsNothing(bmpNum(3)) Then
            intNumWidth = intNumWidth + bmpNum(3).Width
            If intNumHeight < bmpNum(3).Height Then
                intNumHeight = bmpNum(3).Height
            End If
        End If
        If Not IsNothing(bmpNum(4)) Then
            intNumWidth = intNumWidth + bmpNum(4).Width
            If intNumHeight < bmpNum(4).Height Then
                intNumHeight = bmpNum(4).Height
            End If
        End If
        If Not IsNothing(bmpNum(5)) Then
            intNumWidth = intNumWidth + bmpNum(5).Width
            If intNumHeight < bmpNum(5).Height Then
                intNumHeight = bmpNum(5).Height
            End If
        End If
        If Not IsNothing(bmpNum(6)) Then
            intNumWidth = intNumWidth + bmpNum(6).Width
            If intNumHeight < bmpNum(6).Height Then
                intNumHeight = bmpNum(6).Height
            End If
        End If
        If Not IsNothing(bmpNum(7)) Then
            intNumWidth = intNumWidth + bmpNum(7).Width
            If intNumHeight < bmpNum(7).Height Then
                intNumHeight = bmpNum(7).Height
            End If
        End If
        If Not IsNothing(bmpNum(8)) Then
            intNumWidth = intNumWidth + bmpNum(8).Width
            If intNumHeight < bmpNum(8).Height Then
                intNumHeight = bmpNum(8).Height
            End If
        End If
        If Not IsNothing(bmpNum(9)) Then
            intNumWidth = intNumWidth + bmpNum(9).Width
            If intNumHeight < bmpNum(9).Height Then
                intNumHeight = bmpNum(9).Height
            End If
        End If
        If Not IsNothing(bmpNum(0)) Then
            intNumWidth = intNumWidth + bmpNum(0).Width
            If intNumHeight < bmpNum(0).Height Then
                intNumHeight = bmpNum(0).Height
            End If
        End If
        ' The bottom row is measured the same way over the seven weekdays and the three
        ' separators.
        If Not IsNothing(bmpWeek(0)) Then
            intWeekWidth = intWeekWidth + bmpWeek(0).Width
            If intWeekHeight < bmpWeek(0).Height Then
                intWeekHeight = bmpWeek(0).Height
            End If
        End If
        If Not IsNothing(bmpWeek(1)) Then
            intWeekWidth = intWeekWidth + bmpWeek(1).Width
            If intWeekHeight < bmpWeek(1).Height Then
                intWeekHeight = bmpWeek(1).Height
            End If
        End If
        If Not IsNothing(bmpWeek(2)) Then
            intWeekWidth = intWeekWidth + bmpWeek(2).Width
            If intWeekHeight < bmpWeek(2).Height Then
                intWeekHeight = bmpWeek(2).Height
            End If
        End If
        If Not IsNothing(bmpWeek(3)) Then
            intWeekWidth = intWeekWidth + bmpWeek(3).Width
            If intWeekHeight < bmpWeek(3).Height Then
                intWeekHeight = bmpWeek(3).Height
            End If
        End If
        If Not IsNothing(bmpWeek(4)) Then
            intWeekWidth = intWeekWidth + bmpWeek(4).Width
            If intWeekHeight < bmpWeek(4).Height Then
                intWeekHeight = bmpWeek(4).Height
            End If
        End If
        If Not IsNothing(bmpWeek(5)) Then
            intWeekWidth = intWeekWidth + bmpWeek(5).Width
            If intWeekHeight < bmpWeek(5).Height Then
                intWeekHeight = bmpWeek(5).Height
            End If
        End If
        If Not IsNothing(bmpWeek(6)) Then
            intWeekWidth = intWeekWidth + bmpWeek(6).Width
            If intWeekHeight < bmpWeek(6).Height Then
                intWeekHeight = bmpWeek(6).Height
            End If
        End If
        If Not IsNothing(bmpSlash) Then
            intWeekWidth = intWeekWidth + bmpSlash.Width
            If intWeekHeight < bmpSlash.Height Then
                intWeekHeight = bmpSlash.Height
            End If
        End If
        If Not IsNothing(bmpDot) Then
            intWeekWidth = intWeekWidth + bmpDot.Width
            If intWeekHeight < bmpDot.Height Then
                intWeekHeight = bmpDot.Height
            End If
        End If
        If Not IsNothing(bmpColon) Then
            intWeekWidth = intWeekWidth + bmpColon.Width
            If intWeekHeight < bmpColon.Height Then
                intWeekHeight = bmpColon.Height
            End If
        End If

        ' The bitmap width is the wider row and the height is the two rows stacked. For example,
        ' ten 8x12 digits give 81 by 12. Seven 20x10 weekdays with 4, 2 and 2 pixel-wide
        ' separators give 149 by 10. The result is 149 by 22.
        bmpApp = New Bitmap(CInt(IIf(intNumWidth > intWeekWidth, intNumWidth, intWeekWidth)), intNumHeight + intWeekHeight)

        g = Graphics.FromImage(bmpApp)

        ' intPos moves right by each drawn image's width, so the images sit edge to edge from x =
        ' 0. The extra pixel from measuring stays unused on the right.
        Dim intPos As Integer = 0
        If Not IsNothing(bmpNum(1)) Then
            g.DrawImage(bmpNum(1), intPos, 0)
        End If
        If Not IsNothing(bmpNum(1)) Then
            intPos = intPos + bmpNum(1).Width
        End If

        If Not IsNothing(bmpNum(2)) Then
            g.DrawImage(bmpNum(2), intPos, 0)
        End If
        If Not IsNothing(bmpNum(2)) Then
            intPos = intPos + bmpNum(2).Width
        End If
        If Not IsNothing(bmpNum(3)) Then
            g.DrawImage(bmpNum(3), intPos, 0)
        End If
        If Not IsNothing(bmpNum(3)) Then
            intPos = intPos + bmpNum(3).Width
        End If
        If Not IsNothing(bmpNum(4)) Then
            g.DrawImage(bmpNum(4), intPos, 0)
        End If
        If Not IsNothing(bmpNum(4)) Then
            intPos = intPos + bmpNum(4).Width
        End If
        If Not IsNothing(bmpNum(5)) Then
            g.DrawImage(bmpNum(5), intPos, 0)
        End If
        If Not IsNothing(bmpNum(5)) Then
            intPos = intPos + bmpNum(5).Width
        End If
        If Not IsNothing(bmpNum(6)) Then
            g.DrawImage(bmpNum(6), intPos, 0)
        End If
        If Not IsNothing(bmpNum(6)) Then
            intPos = intPos + bmpNum(6).Width
        End If
        If Not IsNothing(bmpNum(7)) Then
            g.DrawImage(bmpNum(7), intPos, 0)
        End If
        If Not IsNothing(bmpNum(7)) Then
            intPos = intPos + bmpNum(7).Width
        End If
        If Not IsNothing(bmpNum(8)) Then
            g.DrawImage(bmpNum(8), intPos, 0)
        End If
        If Not IsNothing(bmpNum(8)) Then
            intPos = intPos + bmpNum(8).Width
        End If
        If Not IsNothing(bmpNum(9)) Then
            g.DrawImage(bmpNum(9), intPos, 0)
        End If
        If Not IsNothing(bmpNum(9)) Then
            intPos = intPos + bmpNum(9).Width
        End If
        If Not IsNothing(bmpNum(0)) Then
            g.DrawImage(bmpNum(0), intPos, 0)
        End If
        If Not IsNothing(bmpNum(0)) Then
            intPos = intPos + bmpNum(0).Width
        End If



        ' The second row restarts at x = 0 and is drawn at y = intNumHeight, directly under the
        ' tallest digit.
        intPos = 0
        If Not IsNothing(bmpWeek(0)) Then
            g.DrawImage(bmpWeek(0), intPos, intNumHeight)
        End If
        If Not IsNothing(bmpWeek(0)) Then
            intPos = intPos + bmpWeek(0).Width
        End If
        If Not IsNothing(bmpWeek(1)) Then
            g.DrawImage(bmpWeek(1), intPos, intNumHeight)
        End If
        If Not IsNothing(bmpWeek(1)) Then
            intPos = intPos + bmpWeek(1).Width
        End If
        If Not IsNothing(bmpWeek(2)) Then
            g.DrawImage(bmpWeek(2), intPos, intNumHeight)
        End If
        If Not IsNothing(bmpWeek(2)) Then
            intPos = intPos + bmpWeek(2).Width
        End If
        If Not IsNothing(bmpWeek(3)) Then
            g.DrawImage(bmpWeek(3), intPos, intNumHeight)
        End If
        If Not IsNothing(bmpWeek(3)) Then
            intPos = intPos + bmpWeek(3).Width
        End If
        If Not IsNothing(bmpWeek(4)) Then
            g.DrawImage(bmpWeek(4), intPos, intNumHeight)
        End If
        If Not IsNothing(bmpWeek(4)) Then
            intPos = intPos + bmpWeek(4).Width
        End If
        If Not IsNothing(bmpWeek(5)) Then
            g.DrawImage(bmpWeek(5), intPos, intNumHeight)
        End If
        If Not IsNothing(bmpWeek(5)) Then
            intPos = intPos + bmpWeek(5).Width
        End If
        If Not IsNothing(bmpWeek(6)) Then
            g.DrawImage(bmpWeek(6), intPos, intNumHeight)
        End If
        If Not IsNothing(bmpWeek(6)) Then
            intPos = intPos + bmpWeek(6).Width
        End If
        If Not IsNothing(bmpSlash) Then
            g.DrawImage(bmpSlash, intPos, intNumHeight)
        End If
        If Not IsNothing(bmpSlash) Then
            intPos = intPos + bmpSlash.Width
        End If
        If Not IsNothing(bmpDot) Then
            g.DrawImage(bmpDot, intPos, intNumHeight)
        End If
        If Not IsNothing(bmpDot) Then
            intPos = intPos + bmpDot.Width
        End If
        If Not IsNothing(bmpColon) Then
            g.DrawImage(bmpColon, intPos, intNumHeight)
        End If
        If Not IsNothing(bmpColon) Then
            intPos = intPos + bmpColon.Width
        End If

        ' Only the Graphics object is disposed here. The source bitmaps belong to SkinImg and are
        ' left alone, and the caller owns the returned bitmap.
        g.Dispose()
        Return bmpApp

    End Function

    ''' <summary>
    ''' Shared handler for all 20 image combos. It reloads every slot from the current selections,
    ''' rebuilds the composite preview and swaps it into picImage.
    ''' </summary>
    Private Sub cboImageChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboImage_0ID.SelectedIndexChanged, cboImage_1ID.SelectedIndexChanged, cboImage_2ID.SelectedIndexChanged, cboImage_3ID.SelectedIndexChanged, cboImage_4ID.SelectedIndexChanged, cboImage_5ID.SelectedIndexChanged, cboImage_6ID.SelectedIndexChanged, cboImage_7ID.SelectedIndexChanged, cboImage_8ID.SelectedIndexChanged, cboImage_9ID.SelectedIndexChanged, cboImage_ColonID.SelectedIndexChanged, cboImage_DotID.SelectedIndexChanged, cboImage_FridayID.SelectedIndexChanged, cboImage_MondayID.SelectedIndexChanged, cboImage_SaturdayID.SelectedIndexChanged, cboImage_SundayID.SelectedIndexChanged, cboImage_ThursdayID.SelectedIndexChanged, cboImage_TuesdayID.SelectedIndexChanged, cboImage_WednesdayID.SelectedIndexChanged, cboImage_SlashID.SelectedIndexChanged

        ' Refreshing the table here lets the preview pick up the current SkinSetting.SkinImg.
        SkinImg = SkinSetting.SkinImg
        ' Every slot is cleared first, so a combo set back to blank drops its image from the
        ' preview.
        bmpNum(1) = Nothing
        bmpNum(2) = Nothing
        bmpNum(3) = Nothing
        bmpNum(4) = Nothing
        bmpNum(5) = Nothing
        bmpNum(6) = Nothing
        bmpNum(7) = Nothing
        bmpNum(8) = Nothing
        bmpNum(9) = Nothing
        bmpNum(0) = Nothing

        bmpWeek(0) = Nothing
        bmpWeek(1) = Nothing
        bmpWeek(2) = Nothing
        bmpWeek(3) = Nothing
        bmpWeek(4) = Nothing
        bmpWeek(5) = Nothing
        bmpWeek(6) = Nothing

        bmpDot = Nothing
        bmpColon = Nothing
        bmpSlash = Nothing

        ' Index 0 is the blank item and -1 means nothing is selected. In both cases the slot stays
        ' Nothing, and in every other case the selected Id is looked up as a SkinImg key.
        If cboImage_1ID.SelectedIndex <> 0 And cboImage_1ID.SelectedIndex <> -1 Then
            bmpNum(1) = CType(SkinImg(cboImage_1ID.SelectedItem).Obj, Bitmap)
        End If
        If cboImage_2ID.SelectedIndex <> 0 And cboImage_2ID.SelectedIndex <> -1 Then
            bmpNum(2) = CType(SkinImg(cboImage_2ID.SelectedItem).Obj, Bitmap)
        End If
        If cboImage_3ID.SelectedIndex <> 0 And cboImage_3ID.SelectedIndex <> -1 Then
            bmpNum(3) = CType(SkinImg(cboImage_3ID.SelectedItem).Obj, Bitmap)
        End If
        If cboImage_4ID.SelectedIndex <> 0 And cboImage_4ID.SelectedIndex <> -1 Then
            bmpNum(4) = CType(SkinImg(cboImage_4ID.SelectedItem).Obj, Bitmap)
        End If
        If cboImage_5ID.SelectedIndex <> 0 And cboImage_5ID.SelectedIndex <> -1 Then
            bmpNum(5) = CType(SkinImg(cboImage_5ID.SelectedItem).Obj, Bitmap)
        End If
        If cboImage_6ID.SelectedIndex <> 0 And cboImage_6ID.SelectedIndex <> -1 Then
            bmpNum(6) = CType(SkinImg(cboImage_6ID.SelectedItem).Obj, Bitmap)
        End If
        If cboImage_7ID.SelectedIndex <> 0 And cboImage_7ID.SelectedIndex <> -1 Then
            bmpNum(7) = CType(SkinImg(cboImage_7ID.SelectedItem).Obj, Bitmap)
        End If
        If cboImage_8ID.SelectedIndex <> 0 And cboImage_8ID.SelectedIndex <> -1 Then
            bmpNum(8) = CType(SkinImg(cboImage_8ID.SelectedItem).Obj, Bitmap)
        End If
        If cboImage_9ID.SelectedIndex <> 0 And cboImage_9ID.SelectedIndex <> -1 Then
            bmpNum(9) = CType(SkinImg(cboImage_9ID.SelectedItem).Obj, Bitmap)
        End If
        If cboImage_0ID.SelectedIndex <> 0 And cboImage_0ID.SelectedIndex <> -1 Then
            bmpNum(0) = CType(SkinImg(cboImage_0ID.SelectedItem).Obj, Bitmap)
        End If

        ' Weekday slots are zero-based from Monday, so Monday fills bmpWeek(0) and Sunday fills
        ' bmpWeek(6).
        If cboImage_MondayID.SelectedIndex <> 0 And cboImage_MondayID.SelectedIndex <> -1 Then
            bmpWeek(0) = CType(SkinImg(cboImage_MondayID.SelectedItem).Obj, Bitmap)
        End If
        If cboImage_TuesdayID.SelectedIndex <> 0 And cboImage_TuesdayID.SelectedIndex <> -1 Then
            bmpWeek(1) = CType(SkinImg(cboImage_TuesdayID.SelectedItem).Obj, Bitmap)
        End If
        If cboImage_WednesdayID.SelectedIndex <> 0 And cboImage_WednesdayID.SelectedIndex <> -1 Then
            bmpWeek(2) = CType(SkinImg(cboImage_WednesdayID.SelectedItem).Obj, Bitmap)
        End If
        If cboImage_ThursdayID.SelectedIndex <> 0 And cboImage_ThursdayID.SelectedIndex <> -1 Then
            bmpWeek(3) = CType(SkinImg(cboImage_ThursdayID.SelectedItem).Obj, Bitmap)
        End If
        If cboImage_FridayID.SelectedIndex <> 0 And cboImage_FridayID.SelectedIndex <> -1 Then
            bmpWeek(4) = CType(SkinImg(cboImage_FridayID.SelectedItem).Obj, Bitmap)
        End If
        If cboImage_SaturdayID.SelectedIndex <> 0 And cboImage_SaturdayID.SelectedIndex <> -1 Then
            bmpWeek(5) = CType(SkinImg(cboImage_SaturdayID.SelectedItem).Obj, Bitmap)
        End If
        If cboImage_SundayID.SelectedIndex <> 0 And cboImage_SundayID.SelectedIndex <> -1 Then
            bmpWeek(6) = CType(SkinImg(cboImage_SundayID.SelectedItem).Obj, Bitmap)
        End If

        If cboImage_DotID.SelectedIndex <> 0 And cboImage_DotID.SelectedIndex <> -1 Then
            bmpDot = CType(SkinImg(cboImage_DotID.SelectedItem).Obj, Bitmap)
        End If
        If cboImage_ColonID.SelectedIndex <> 0 And cboImage_ColonID.SelectedIndex <> -1 Then
            bmpColon = CType(SkinImg(cboImage_ColonID.SelectedItem).Obj, Bitmap)
        End If
        If cboImage_SlashID.SelectedIndex <> 0 And cboImage_SlashID.SelectedIndex <> -1 Then
            bmpSlash = CType(SkinImg(cboImage_SlashID.SelectedItem).Obj, Bitmap)
        End If

        ' If building the preview throws, the preview falls back to a blank 1x1 bitmap.
        Dim temp As Bitmap
        Try
            temp = CreateBitmap()
        Catch ex As Exception
            temp = New Bitmap(1, 1)
        End Try

        ' Any preview wider than 50 or taller than 600 pixels is scaled to fit; smaller ones show
        ' at actual size. For example, the 149 by 22 image above is zoomed, while a 40 by 30 one
        ' is not.
        If temp.Width > 50 Or temp.Height > 600 Then
            picImage.SizeMode = PictureBoxSizeMode.Zoom
        Else
            picImage.SizeMode = PictureBoxSizeMode.Normal
        End If

        ' The preview replaced is this handler's own bitmap, so it is released.
        Dim oldImage As Image = picImage.Image
        picImage.Image = temp
        If oldImage IsNot Nothing Then oldImage.Dispose()

    End Sub

    ''' <summary>
    ''' Finds the position of strID among the combo's items by a linear scan. For items "", "a",
    ''' "b", a strID of "b" gives 2, while "c" is not found and gives 0.
    ''' </summary>
    Private Function SetComboBox(ByVal cboObject As ComboBox, ByVal strID As String) As Integer

        Dim index As Integer = 0
        Dim flgSelected As Boolean = False

        ' Items are Objects compared to a String with =, so each item is compared by its text.
        For Each strTmp As Object In cboObject.Items
            If strTmp = strID Then
                flgSelected = True
                Exit For
            End If
            index = index + 1
        Next

        ' Falling back to 0 selects the blank item, so an Id that no longer exists in SkinImg is
        ' shown as "no image".
        If flgSelected = True Then
            Return index
        Else
            Return 0
        End If

    End Function

End Class
End Namespace
