' Runs the skin editor's main form: on load it sets weekday names and default display-period
' limits, builds the time combos, loads the parts and fills the image and sound ID combos from
' hashtables read from Work.dat and WorkSnd.dat. It then checks that at least one real image
' exists, offering the image conversion dialog and otherwise ending the program, before starting
' the autosave timer and showing the preview. CreateImageID always leaves a transparent 1x1
' "Dummy" entry in SkinImg, so the load check treats a count of 1 holding "Dummy" as a skin with
' no images. On closing, unsaved changes flagged by flgChange prompt a save.
Option Strict Off
Option Explicit On

Imports System
Namespace SkinMaker
Partial Public Class SkinSetting
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These controls are declared WithEvents so that Handles clauses in the partial class can bind
    ''' to their events.
    ''' </summary>
    Friend WithEvents mnuMainLayerChange As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMainLayerDelete As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMainDefineBase As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMainDefineImage As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMainDefineAnime As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMainDefineDigital As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMainDefineText As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPreview As System.Windows.Forms.MenuItem
    Friend WithEvents mnuToolTip As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTopmost As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMenuSepa2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents MnuNewcheck As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMainLayerCopy As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMainLayerPaste As System.Windows.Forms.MenuItem
    Friend WithEvents chkSynchronize As System.Windows.Forms.CheckBox
    Friend WithEvents mnuMainDefineRandom As System.Windows.Forms.MenuItem
    Friend WithEvents cboRandomID As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents mnuSound As System.Windows.Forms.MenuItem
    Friend WithEvents cboSoundType As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboSoundID As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents chkInvisible As System.Windows.Forms.CheckBox
    Friend WithEvents mnuChangeHistory As System.Windows.Forms.MenuItem
    Friend WithEvents mnuLayerListOpen As System.Windows.Forms.MenuItem
    Friend WithEvents grpLayer As System.Windows.Forms.GroupBox
    Friend WithEvents lstLayer As System.Windows.Forms.ListBox
    Friend WithEvents btnDown As System.Windows.Forms.Button
    Friend WithEvents btnUp As System.Windows.Forms.Button
    Friend WithEvents chkAllLock As System.Windows.Forms.CheckBox
    Friend WithEvents chkMoveLock As System.Windows.Forms.CheckBox
    Friend WithEvents btnAddLayer As System.Windows.Forms.Button
    Friend WithEvents btnDeleteLayer As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label

#Region "フォームロード"
	Private Sub SkinSetting_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        '変更内容の保存の確認をする。
		If flgChange Then
            ' Yes calls saveSetting and then FileSave and lets the form close, No closes without
            ' saving, and Cancel sets e.Cancel so the form stays open.
            Select Case MsgBox("変更内容が保存されていません。" & vbNewLine & "内容を保存しますか？", MsgBoxStyle.Question + vbYesNoCancel, "確認")

				Case MsgBoxResult.Yes
					saveSetting()
					FileSave()
				Case MsgBoxResult.No
				Case MsgBoxResult.Cancel
					e.Cancel = True
			End Select
		End If
	End Sub
	''' <summary>
	''' In a text box, Delete and Ctrl+X, C, V and A edit the text; elsewhere they are the shortcuts of
	''' the menu items (delete, end, copy, paste and add a layer).
	''' </summary>
	Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
		If TypeOf ActiveControl Is TextBoxBase Then
			Select Case keyData
				Case Keys.Delete, Keys.Control Or Keys.X, Keys.Control Or Keys.C, Keys.Control Or Keys.V, Keys.Control Or Keys.A
					' Returning False skips the form's shortcut handling, so the key reaches the
					' text box as ordinary editing.
					Return False
			End Select
		End If
		Return MyBase.ProcessCmdKey(msg, keyData)
	End Function
	Private Sub SkinSetting_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '曜日のリスト作成
		strWeekList(0) = "日"
		strWeekList(1) = "月"
		strWeekList(2) = "火"
		strWeekList(3) = "水"
		strWeekList(4) = "木"
		strWeekList(5) = "金"
		strWeekList(6) = "土"
        '表示期間コンボの初期化
		LayerTimeStartMonth = -1
		LayerTimeEndMonth = -1
		LayerTimeStartDay = -1
		LayerTimeEndDay = -1
		LayerTimeStartWeek = -1
		LayerTimeEndWeek = -1
		LayerTimeStart = 0
		LayerTimeEnd = 24
		LayerTimeStartMinute = -1
		LayerTimeEndMinute = -1
        '表示時間コンボ作成
		CreateLayerTimeStart()
		CreateLayerTimeEnd()
		cboTimeType.SelectedIndex = 0
        'パーツ読み込み
        FileLoad()
        'コンボボックスに登録可能なパーツをセット
		CreateImageID()
        CreateSoundID()
		ComboInit()
        '描画イベントを追加
		AddHandler cboImageID.DrawItem, AddressOf cboImageID_DrawItem
  AddHandler lstLayer.DrawItem, AddressOf lstLayer_DrawItem
        '読み込んだパーツ一覧が空なら登録する。
		If SkinImg.Count = 1 Then
			If SkinImg.ContainsKey("Dummy") Then
				MsgBox("スキンにパーツ画像が見つかりませんでした。" & vbNewLine & "新規作成の場合は、最初に画像を登録する必要があります。", MsgBoxStyle.Information)
				frmConvertImage.ShowDialog()
                frmConvertImage.Close()
			End If
		End If
		If SkinImg.Count = 1 Then
			If SkinImg.ContainsKey("Dummy") Then
				MsgBox("スキンにパーツ画像が見つかりませんでした。" & vbNewLine & "システムを終了します。", MsgBoxStyle.Critical)
				System.Windows.Forms.Application.[Exit]()
				' Under Mono, Exit disposes this form while it is still being created; End stops the program here.
				End
			End If
		End If
		' The autosave timer starts only once the skin holds at least one image besides "Dummy".
		tmrAutoSave.Start()
        'バージョン書き込み
		Dim strVersion As String = System.Windows.Forms.Application.ProductVersion
		LabelVersion.Text = "Ver." & strVersion
		frmPreview.Show()
		TooltipActive()
	End Sub
#End Region


#Region "フォームコントロール作成"

	Sub CreateImageID()
		Dim ImgList As New AllObject
		Dim key As String
		Dim flgDummy As Boolean
		' The first load uses the default Pass. If it returns no entries, the load is retried with
		' Pass set to the skin pass wrapped in underscores.
		SkinImg = ImgList.HashtableLoad("Work.dat")
		If SkinImg.Count = 0 Then
			ImgList.Pass = "_" & strBase.SkinPass & "_"
			SkinImg = ImgList.HashtableLoad("Work.dat")
		End If
        'コンボボックスに登録可能なパーツをセット
		flgDummy = False
		cboImageID.Items.Clear()
		' A blank entry and four fixed entries (date, time, weekday, text) come first, so part IDs
		' begin at index 5. With parts A and B loaded and no "Dummy", the list ends as 5 fixed
		' items, A, B, then "Dummy", for 8 in all.
		cboImageID.Items.Add("")
		cboImageID.Items.Add("日付")
		cboImageID.Items.Add("時刻")
		cboImageID.Items.Add("曜日")
		cboImageID.Items.Add("テキスト")

		For Each key In SkinImg.Keys
			' The combo shows each part's Id, which may differ from its hashtable key; only the
			' key is compared with "Dummy".
			cboImageID.Items.Add(SkinImg(key).Id)
			If key = "Dummy" Then
				flgDummy = True
			End If
		Next

		If flgDummy = False Then
			cboImageID.Items.Add("Dummy")
			' The placeholder is a single pixel with alpha 0, so it draws as nothing. A clone of
			' the bitmap is stored in the new part.
			Dim bmp As New Bitmap(1, 1)
			bmp.SetPixel(0, 0, System.Drawing.Color.FromArgb(0, 255, 255, 255))
			Dim OBJImg As New AllObject
			OBJImg.Obj = bmp.Clone
			OBJImg.Top = 0
			OBJImg.Left = 0
			OBJImg.Id = "Dummy"
			OBJImg.AliasName = "Dummy"
			OBJImg.Name = "Dummy"
			SkinImg.Add("Dummy", OBJImg)
		End If

	End Sub

	Sub CreateSoundID()
		Dim SndList As New AllObject
		Dim key As String
		' Sounds use the same two-step load as images, but no placeholder is added, so the sound
		' combo can hold only the blank entry.
		SkinSnd = SndList.HashtableLoad("WorkSnd.dat")
		If SkinSnd.Count = 0 Then
			SndList.Pass = "_" & strBase.SkinPass & "_"
			SkinSnd = SndList.HashtableLoad("WorkSnd.dat")
		End If
        'コンボボックスに登録可能なパーツをセット
		cboSoundID.Items.Clear()
		cboSoundID.Items.Add("")
		For Each key In SkinSnd.Keys
			cboSoundID.Items.Add(SkinSnd(key).Id)
		Next

	End Sub
#End Region

End Class
End Namespace
