' Manages a skin's wav sounds in a dialog. On load it copies the skin's sound table into
' hasObjSound and lists each entry's Id. Dropped wav files become AllObject entries keyed by file
' name without extension. Selecting a list item loads that entry's bytes into ObjSound for the
' play button. Delete refuses any sound a skin layer still uses, and OK passes the edited table to
' AllObjectSave and then calls CreateSoundID.
Option Explicit On

Imports System.IO
Namespace SkinMaker
''' <summary>
''' 音声定義画面
''' </summary>
''' <remarks>
''' </remarks>
Public Class frmSoundSetting
#Region "変数定義"
    ''' <summary>
    ''' Bytes of the currently selected sound; Nothing when no item is selected, which makes the
    ''' play button do nothing.
    ''' </summary>
    Dim ObjSound() As Byte = Nothing     '音声

    ''' <summary>
    ''' Keys are sound names and values are AllObject entries; lookups by list text assume each Id
    ''' equals its key, as holds for entries added by drop.
    ''' </summary>
    Dim hasObjSound As Hashtable = New Hashtable

    ''' <summary>
    ''' Never changed in this form, so every dropped sound gets Top and Left of 0.
    ''' </summary>
    Dim intSoundLeft As Integer = 0
    Dim intSoundTop As Integer = 0
#End Region

    ''' <summary>
    ''' ドラッグ＆ドロップ
    ''' </summary>
    Private Sub frmSoundSetting_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles MyBase.DragDrop
        ' The empty type is only a starting value; DragToDrop sets it for each file from that
        ' file's extension.
        DragToDrop(sender, e, "")
    End Sub

    ''' <summary>
    ''' ドラッグ＆ドロップ
    ''' </summary>
    Private Sub frmSoundSetting_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles MyBase.DragEnter
        DragToEnter(sender, e)
    End Sub

    ''' <summary>
    ''' ドラッグ有効判定
    ''' </summary>
    ''' <param name="sender">センダ</param>
    ''' <param name="e">イベント</param>
    ''' <remarks>
    ''' </remarks>
    Private Sub DragToEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
        ' Only file drops are accepted here; non-wav files are filtered out later, at drop time.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' ドラッグドロップ（音声イベントの場合相対座標取得）
    ''' </summary>
    ''' <param name="sender">センダ</param>
    ''' <param name="e">イベント</param>
    ''' <remarks>
    ''' </remarks>
    Private Sub DragToDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs, ByVal type As String)
        Dim strPaths() As String = e.Data.GetData(DataFormats.FileDrop, False)
        Dim typeErr As Boolean = False

        Dim strType As String
        Dim strName As String
        Dim strExt() As String
        Dim strFile() As String

        Dim obj As AllObject

        Dim ofs As FileStream
        Dim br As BinaryReader

        For Each strPath As String In strPaths
            ' For "C:\snd\Beep.Wav" the last dot part is "Wav" and the last path part is
            ' "Beep.Wav". A path with no dot yields the whole path as its type, so it fails the
            ' wav check and is excluded.
            strExt = strPath.Split(".")
            strFile = strPath.Split("\"c, "/"c)
            strType = strExt(strExt.Length - 1)
            strName = strFile(strFile.Length - 1)

            Select Case strType.ToLower '' bmp, jpg, png, wav, mid, lmdをVBの大文字小文字で判別してはいけない
                Case "wav"
                    type = "Sound"
                Case Else
                    typeErr = True
                    Continue For
            End Select
            obj = New AllObject
            ' Strips the extension and its dot: "Beep.Wav" has length 8, minus 3 minus 1, giving
            ' "Beep".
            strName = strName.Substring(0, strName.Length - strType.Length - 1)

            Select Case type
                Case "Sound"
                    ' On Yes the old list item and table entry are removed first, so the Add below
                    ' does not hit a duplicate key. On No the file is skipped without counting as
                    ' an excluded file.
                    If hasObjSound.ContainsKey(strName) = True Then
                        '既に使われているレイヤー名の場合の処理
                        If MsgBox("登録済みを上書きしてもよろしいですか？", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "上書確認") = MsgBoxResult.Yes Then
                            lstFileSound.Items.Remove(strName)
                            hasObjSound.Remove(strName)
                        Else
                            Continue For
                        End If
                    End If
                    'wavファイルの場合
                    ofs = New FileStream(strPath, FileMode.Open, FileAccess.Read)
                    br = New BinaryReader(ofs)
                    ' Reads the whole file into memory; the entry owns these bytes from then on.
                    obj.Obj = br.ReadBytes(ofs.Length)

                    obj.Top = intSoundTop
                    obj.Left = intSoundLeft

                    obj.Id = strName    'ID
                    obj.AliasName = strName
                    obj.Name = strName
                    lstFileSound.Items.Add(strName)
                    hasObjSound.Add(strName, obj)

                    br.Close()
                    ofs.Dispose()
            End Select
        Next

        '処理中断ファイル一部存在
        If typeErr = True Then
            ' Shown once after the loop, however many files were skipped.
            MsgBox("一部ファイルが除外されました。")
        End If
    End Sub

    Private Sub btnSoundPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSoundPlay.Click
        '音声ボタン押下時処理
        If Not ObjSound Is Nothing Then
            ' A fresh MemoryStream is wrapped around the bytes on each press; Background playback
            ' returns at once.
            My.Computer.Audio.Play(New MemoryStream(ObjSound), AudioPlayMode.Background)
        End If
    End Sub

    Private Sub lstFileSound_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstFileSound.SelectedIndexChanged
        If lstFileSound.SelectedItem <> Nothing Then
            Dim data As AllObject
            data = hasObjSound(lstFileSound.SelectedItem)

            ObjSound = data.Obj
        Else
            ObjSound = Nothing
        End If
    End Sub

    ''' <summary>
    ''' ロード
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmSoundSetting_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A copy of the table, so Cancel leaves the skin's sounds as they were.
        hasObjSound = CType(SkinSetting.SkinSnd.Clone, Hashtable)
        For Each key As Object In hasObjSound.Keys
            ' The list shows each entry's Id, not its table key.
            lstFileSound.Items.Add(hasObjSound(key).Id)
        Next
    End Sub

    ''' <summary>
    ''' OK
    ''' </summary>
    ''' <param name="sender">センダ</param>
    ''' <param name="e">イベント</param>
    ''' <remarks>
    ''' </remarks>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim SkinDataObj As New AllObject
        ' The file name is relative, so it lands in the current working directory;
        ' Encoding.Default is the system ANSI code page.
        Dim wr1 As New StreamWriter("WorkSnd.txt", False, System.Text.Encoding.Default)
        wr1.Write(SkinDataObj.AllObjectSave("WorkSnd", hasObjSound, True, True))
        wr1.Close()
        ' The work file lives only between the write and this delete; nothing in this form reads
        ' it back.
        File.Delete("WorkSnd.txt")
        SkinSetting.CreateSoundID()
        Me.Close()
    End Sub

    ''' <summary>
    ''' コンボボックス　セット
    ''' </summary>
    ''' <param name="cboObject">コンボボックス</param>
    ''' <param name="strID">データID</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function SetComboBox(ByVal cboObject As ComboBox, ByVal strID As String) As Integer
        ' Returns the index of the first item equal to strID, or 0 when none matches. With items
        ' {"a","b","c"}, "c" gives 2 and "x" gives 0, the same as a match on the first item.
        Dim i As Integer = 0
        Dim MatchFlg As Boolean = False
        For Each item As Object In cboObject.Items
            If item = strID Then
                MatchFlg = True
                Exit For
            Else
                i += 1
            End If
        Next
        If MatchFlg Then
            Return i
        Else
            Return 0
        End If
    End Function
    ''' <summary>
    ''' 音声一覧から種をクリック時、削除処理
    ''' </summary>
    ''' <param name="sender">センダ</param>
    ''' <param name="e">イベント</param>
    ''' <remarks>
    ''' </remarks>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        lstSoundDel()
    End Sub

    ''' <summary>
    ''' 音声一覧から種をクリック時、削除処理
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Private Sub lstSoundDel()
        Dim sk As SkinStructure
        Dim key As String
        If lstFileSound.SelectedItem Is Nothing Then Exit Sub
        ' Checks every layer. The first layer whose LayerSoundID equals the selected name blocks
        ' the delete, and that layer is named in the message.
        For Each key In SkinSetting.hasSkin.Keys
            sk = SkinSetting.hasSkin(key)
            If sk.LayerSoundID = lstFileSound.SelectedItem Then
                MsgBox("レイヤー " & key & " にて音声が使用されているため削除できませんでした", MsgBoxStyle.Information)
                Exit Sub
            End If
        Next

        ' The table entry is removed before the list item, because the list removal still needs
        ' SelectedItem to point at the item.
        If lstFileSound.SelectedItem <> Nothing Then
            hasObjSound.Remove(lstFileSound.SelectedItem)
            lstFileSound.Items.Remove(lstFileSound.SelectedItem)
        End If
    End Sub
End Class
End Namespace
