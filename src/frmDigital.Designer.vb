Namespace SkinMaker
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDigital
    Inherits System.Windows.Forms.Form

    'Form は Dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.lstDigitalID = New System.Windows.Forms.ListBox
        Me.mnuList = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuAdd = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuChn = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDel = New System.Windows.Forms.ToolStripMenuItem
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboImage_1ID = New System.Windows.Forms.ComboBox
        Me.cboImage_3ID = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboImage_5ID = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cboImage_7ID = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cboImage_9ID = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cboImage_DotID = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cboImage_ColonID = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.cboImage_2ID = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.cboImage_4ID = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.cboImage_6ID = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.cboImage_8ID = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.cboImage_SlashID = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.cboImage_0ID = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.picImage = New System.Windows.Forms.PictureBox
        Me.cboImage_SundayID = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.cboImage_MondayID = New System.Windows.Forms.ComboBox
        Me.cboImage_WednesdayID = New System.Windows.Forms.ComboBox
        Me.cboImage_FridayID = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.cboImage_TuesdayID = New System.Windows.Forms.ComboBox
        Me.cboImage_SaturdayID = New System.Windows.Forms.ComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.cboImage_ThursdayID = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.DigitalToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.chkSecond1 = New System.Windows.Forms.CheckBox
        Me.chkSecond2 = New System.Windows.Forms.CheckBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.chkColon1 = New System.Windows.Forms.CheckBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.chkMinute1 = New System.Windows.Forms.CheckBox
        Me.chkMinute2 = New System.Windows.Forms.CheckBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.chkColon2 = New System.Windows.Forms.CheckBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.chkHour1 = New System.Windows.Forms.CheckBox
        Me.chkHour2 = New System.Windows.Forms.CheckBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.chkDay1 = New System.Windows.Forms.CheckBox
        Me.chkDay2 = New System.Windows.Forms.CheckBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.chkSlash2 = New System.Windows.Forms.CheckBox
        Me.chkMonth1 = New System.Windows.Forms.CheckBox
        Me.chkMonth2 = New System.Windows.Forms.CheckBox
        Me.chkSlash1 = New System.Windows.Forms.CheckBox
        Me.chkYear1 = New System.Windows.Forms.CheckBox
        Me.chkYear2 = New System.Windows.Forms.CheckBox
        Me.chkYear3 = New System.Windows.Forms.CheckBox
        Me.chkYear4 = New System.Windows.Forms.CheckBox
        Me.radZeroFormatType0 = New System.Windows.Forms.RadioButton
        Me.Label39 = New System.Windows.Forms.Label
        Me.radZeroFormatType1 = New System.Windows.Forms.RadioButton
        Me.radZeroFormatType2 = New System.Windows.Forms.RadioButton
        Me.btnAddLayer = New System.Windows.Forms.Button
        Me.btnDeleteLayer = New System.Windows.Forms.Button
        Me.TableLayoutPanel1.SuspendLayout()
        Me.mnuList.SuspendLayout()
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(12, 236)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 27)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OK_Button.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 21)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        Me.DigitalToolTip.SetToolTip(Me.OK_Button, "設定が終わったら、このボタンを押してください。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "このボタンを押さないと設定は保存されません。")
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 21)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "キャンセル"
        Me.DigitalToolTip.SetToolTip(Me.Cancel_Button, "設定を保存せずに、このウィンドウを閉じる場合に" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "押してください。")
        '
        'lstDigitalID
        '
        Me.lstDigitalID.ContextMenuStrip = Me.mnuList
        Me.lstDigitalID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstDigitalID.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lstDigitalID.FormattingEnabled = True
        Me.lstDigitalID.ItemHeight = 12
        Me.lstDigitalID.Location = New System.Drawing.Point(12, 24)
        Me.lstDigitalID.Name = "lstDigitalID"
        Me.lstDigitalID.Size = New System.Drawing.Size(143, 208)
        Me.lstDigitalID.TabIndex = 21
        Me.DigitalToolTip.SetToolTip(Me.lstDigitalID, "デジタル表示のための画像パーツを定義付けます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "新規定義の追加・定義名の変更・削除は、右クリックをし" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "コンテキス" & _
                "トメニューから行ってください。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "削除はキーボードの Del キーを押して消すこともできます。")
        '
        'mnuList
        '
        Me.mnuList.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAdd, Me.mnuChn, Me.mnuDel})
        Me.mnuList.Name = "mnuList"
        Me.mnuList.Size = New System.Drawing.Size(99, 70)
        '
        'mnuAdd
        '
        Me.mnuAdd.Name = "mnuAdd"
        Me.mnuAdd.Size = New System.Drawing.Size(98, 22)
        Me.mnuAdd.Text = "追加"
        '
        'mnuChn
        '
        Me.mnuChn.Name = "mnuChn"
        Me.mnuChn.Size = New System.Drawing.Size(98, 22)
        Me.mnuChn.Text = "変更"
        '
        'mnuDel
        '
        Me.mnuDel.Name = "mnuDel"
        Me.mnuDel.Size = New System.Drawing.Size(98, 22)
        Me.mnuDel.Text = "削除"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(161, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(13, 12)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "１"
        '
        'cboImage_1ID
        '
        Me.cboImage_1ID.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboImage_1ID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboImage_1ID.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboImage_1ID.FormattingEnabled = True
        Me.cboImage_1ID.Location = New System.Drawing.Point(180, 9)
        Me.cboImage_1ID.Name = "cboImage_1ID"
        Me.cboImage_1ID.Size = New System.Drawing.Size(150, 20)
        Me.cboImage_1ID.Sorted = True
        Me.cboImage_1ID.TabIndex = 1
        '
        'cboImage_3ID
        '
        Me.cboImage_3ID.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboImage_3ID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboImage_3ID.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        Me.cboImage_3ID.FormattingEnabled = True
        Me.cboImage_3ID.Location = New System.Drawing.Point(180, 61)
        Me.cboImage_3ID.Name = "cboImage_3ID"
        Me.cboImage_3ID.Size = New System.Drawing.Size(150, 20)
        Me.cboImage_3ID.Sorted = True
        Me.cboImage_3ID.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(161, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(13, 12)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "３"
        '
        'cboImage_5ID
        '
        Me.cboImage_5ID.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboImage_5ID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboImage_5ID.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        Me.cboImage_5ID.FormattingEnabled = True
        Me.cboImage_5ID.Location = New System.Drawing.Point(180, 113)
        Me.cboImage_5ID.Name = "cboImage_5ID"
        Me.cboImage_5ID.Size = New System.Drawing.Size(150, 20)
        Me.cboImage_5ID.Sorted = True
        Me.cboImage_5ID.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(161, 116)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(13, 12)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "５"
        '
        'cboImage_7ID
        '
        Me.cboImage_7ID.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboImage_7ID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboImage_7ID.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        Me.cboImage_7ID.FormattingEnabled = True
        Me.cboImage_7ID.Location = New System.Drawing.Point(180, 165)
        Me.cboImage_7ID.Name = "cboImage_7ID"
        Me.cboImage_7ID.Size = New System.Drawing.Size(150, 20)
        Me.cboImage_7ID.Sorted = True
        Me.cboImage_7ID.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(161, 168)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(13, 12)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "７"
        '
        'cboImage_9ID
        '
        Me.cboImage_9ID.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboImage_9ID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboImage_9ID.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        Me.cboImage_9ID.FormattingEnabled = True
        Me.cboImage_9ID.Location = New System.Drawing.Point(180, 217)
        Me.cboImage_9ID.Name = "cboImage_9ID"
        Me.cboImage_9ID.Size = New System.Drawing.Size(150, 20)
        Me.cboImage_9ID.Sorted = True
        Me.cboImage_9ID.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(161, 220)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(13, 12)
        Me.Label5.TabIndex = 24
        Me.Label5.Text = "９"
        '
        'cboImage_DotID
        '
        Me.cboImage_DotID.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboImage_DotID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboImage_DotID.Enabled = False
        Me.cboImage_DotID.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        Me.cboImage_DotID.FormattingEnabled = True
        Me.cboImage_DotID.Location = New System.Drawing.Point(357, 9)
        Me.cboImage_DotID.Name = "cboImage_DotID"
        Me.cboImage_DotID.Size = New System.Drawing.Size(150, 20)
        Me.cboImage_DotID.Sorted = True
        Me.cboImage_DotID.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Enabled = False
        Me.Label6.Location = New System.Drawing.Point(338, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(13, 12)
        Me.Label6.TabIndex = 26
        Me.Label6.Text = "．"
        '
        'cboImage_ColonID
        '
        Me.cboImage_ColonID.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboImage_ColonID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboImage_ColonID.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        Me.cboImage_ColonID.FormattingEnabled = True
        Me.cboImage_ColonID.Location = New System.Drawing.Point(357, 35)
        Me.cboImage_ColonID.Name = "cboImage_ColonID"
        Me.cboImage_ColonID.Size = New System.Drawing.Size(150, 20)
        Me.cboImage_ColonID.Sorted = True
        Me.cboImage_ColonID.TabIndex = 12
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(338, 38)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(11, 12)
        Me.Label7.TabIndex = 28
        Me.Label7.Text = "："
        '
        'cboImage_2ID
        '
        Me.cboImage_2ID.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboImage_2ID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboImage_2ID.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        Me.cboImage_2ID.FormattingEnabled = True
        Me.cboImage_2ID.Location = New System.Drawing.Point(180, 35)
        Me.cboImage_2ID.Name = "cboImage_2ID"
        Me.cboImage_2ID.Size = New System.Drawing.Size(150, 20)
        Me.cboImage_2ID.Sorted = True
        Me.cboImage_2ID.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(161, 38)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(13, 12)
        Me.Label8.TabIndex = 30
        Me.Label8.Text = "２"
        '
        'cboImage_4ID
        '
        Me.cboImage_4ID.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboImage_4ID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboImage_4ID.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        Me.cboImage_4ID.FormattingEnabled = True
        Me.cboImage_4ID.Location = New System.Drawing.Point(180, 87)
        Me.cboImage_4ID.Name = "cboImage_4ID"
        Me.cboImage_4ID.Size = New System.Drawing.Size(150, 20)
        Me.cboImage_4ID.Sorted = True
        Me.cboImage_4ID.TabIndex = 4
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(161, 90)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(13, 12)
        Me.Label9.TabIndex = 32
        Me.Label9.Text = "４"
        '
        'cboImage_6ID
        '
        Me.cboImage_6ID.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboImage_6ID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboImage_6ID.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        Me.cboImage_6ID.FormattingEnabled = True
        Me.cboImage_6ID.Location = New System.Drawing.Point(180, 139)
        Me.cboImage_6ID.Name = "cboImage_6ID"
        Me.cboImage_6ID.Size = New System.Drawing.Size(150, 20)
        Me.cboImage_6ID.Sorted = True
        Me.cboImage_6ID.TabIndex = 6
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(161, 142)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(13, 12)
        Me.Label10.TabIndex = 34
        Me.Label10.Text = "６"
        '
        'cboImage_8ID
        '
        Me.cboImage_8ID.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboImage_8ID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboImage_8ID.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        Me.cboImage_8ID.FormattingEnabled = True
        Me.cboImage_8ID.Location = New System.Drawing.Point(180, 191)
        Me.cboImage_8ID.Name = "cboImage_8ID"
        Me.cboImage_8ID.Size = New System.Drawing.Size(150, 20)
        Me.cboImage_8ID.Sorted = True
        Me.cboImage_8ID.TabIndex = 8
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(161, 194)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(13, 12)
        Me.Label11.TabIndex = 36
        Me.Label11.Text = "８"
        '
        'cboImage_SlashID
        '
        Me.cboImage_SlashID.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboImage_SlashID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboImage_SlashID.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        Me.cboImage_SlashID.FormattingEnabled = True
        Me.cboImage_SlashID.Location = New System.Drawing.Point(357, 61)
        Me.cboImage_SlashID.Name = "cboImage_SlashID"
        Me.cboImage_SlashID.Size = New System.Drawing.Size(150, 20)
        Me.cboImage_SlashID.Sorted = True
        Me.cboImage_SlashID.TabIndex = 13
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(338, 64)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(17, 12)
        Me.Label12.TabIndex = 38
        Me.Label12.Text = "／"
        '
        'cboImage_0ID
        '
        Me.cboImage_0ID.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboImage_0ID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboImage_0ID.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        Me.cboImage_0ID.FormattingEnabled = True
        Me.cboImage_0ID.Location = New System.Drawing.Point(180, 243)
        Me.cboImage_0ID.Name = "cboImage_0ID"
        Me.cboImage_0ID.Size = New System.Drawing.Size(150, 20)
        Me.cboImage_0ID.Sorted = True
        Me.cboImage_0ID.TabIndex = 10
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(161, 246)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(13, 12)
        Me.Label13.TabIndex = 40
        Me.Label13.Text = "０"
        '
        'picImage
        '
        Me.picImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picImage.Location = New System.Drawing.Point(9, 269)
        Me.picImage.Name = "picImage"
        Me.picImage.Size = New System.Drawing.Size(498, 100)
        Me.picImage.TabIndex = 42
        Me.picImage.TabStop = False
        Me.DigitalToolTip.SetToolTip(Me.picImage, "設定されたデジタル定義の画像パーツセットが、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ここに表示されます。")
        '
        'cboImage_SundayID
        '
        Me.cboImage_SundayID.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboImage_SundayID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboImage_SundayID.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        Me.cboImage_SundayID.FormattingEnabled = True
        Me.cboImage_SundayID.Location = New System.Drawing.Point(357, 243)
        Me.cboImage_SundayID.Name = "cboImage_SundayID"
        Me.cboImage_SundayID.Size = New System.Drawing.Size(150, 20)
        Me.cboImage_SundayID.Sorted = True
        Me.cboImage_SundayID.TabIndex = 20
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(338, 246)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(17, 12)
        Me.Label14.TabIndex = 56
        Me.Label14.Text = "日"
        '
        'cboImage_MondayID
        '
        Me.cboImage_MondayID.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboImage_MondayID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboImage_MondayID.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        Me.cboImage_MondayID.FormattingEnabled = True
        Me.cboImage_MondayID.Location = New System.Drawing.Point(357, 87)
        Me.cboImage_MondayID.Name = "cboImage_MondayID"
        Me.cboImage_MondayID.Size = New System.Drawing.Size(150, 20)
        Me.cboImage_MondayID.Sorted = True
        Me.cboImage_MondayID.TabIndex = 14
        '
        'cboImage_WednesdayID
        '
        Me.cboImage_WednesdayID.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboImage_WednesdayID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboImage_WednesdayID.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        Me.cboImage_WednesdayID.FormattingEnabled = True
        Me.cboImage_WednesdayID.Location = New System.Drawing.Point(357, 139)
        Me.cboImage_WednesdayID.Name = "cboImage_WednesdayID"
        Me.cboImage_WednesdayID.Size = New System.Drawing.Size(150, 20)
        Me.cboImage_WednesdayID.Sorted = True
        Me.cboImage_WednesdayID.TabIndex = 16
        '
        'cboImage_FridayID
        '
        Me.cboImage_FridayID.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboImage_FridayID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboImage_FridayID.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        Me.cboImage_FridayID.FormattingEnabled = True
        Me.cboImage_FridayID.Location = New System.Drawing.Point(357, 191)
        Me.cboImage_FridayID.Name = "cboImage_FridayID"
        Me.cboImage_FridayID.Size = New System.Drawing.Size(150, 20)
        Me.cboImage_FridayID.Sorted = True
        Me.cboImage_FridayID.TabIndex = 18
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(338, 90)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(17, 12)
        Me.Label15.TabIndex = 53
        Me.Label15.Text = "月"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(338, 194)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(17, 12)
        Me.Label16.TabIndex = 55
        Me.Label16.Text = "金"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(338, 142)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(17, 12)
        Me.Label17.TabIndex = 54
        Me.Label17.Text = "水"
        '
        'cboImage_TuesdayID
        '
        Me.cboImage_TuesdayID.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboImage_TuesdayID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboImage_TuesdayID.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        Me.cboImage_TuesdayID.FormattingEnabled = True
        Me.cboImage_TuesdayID.Location = New System.Drawing.Point(357, 113)
        Me.cboImage_TuesdayID.Name = "cboImage_TuesdayID"
        Me.cboImage_TuesdayID.Size = New System.Drawing.Size(150, 20)
        Me.cboImage_TuesdayID.Sorted = True
        Me.cboImage_TuesdayID.TabIndex = 15
        '
        'cboImage_SaturdayID
        '
        Me.cboImage_SaturdayID.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboImage_SaturdayID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboImage_SaturdayID.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        Me.cboImage_SaturdayID.FormattingEnabled = True
        Me.cboImage_SaturdayID.Location = New System.Drawing.Point(357, 217)
        Me.cboImage_SaturdayID.Name = "cboImage_SaturdayID"
        Me.cboImage_SaturdayID.Size = New System.Drawing.Size(150, 20)
        Me.cboImage_SaturdayID.Sorted = True
        Me.cboImage_SaturdayID.TabIndex = 19
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(338, 220)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(17, 12)
        Me.Label18.TabIndex = 52
        Me.Label18.Text = "土"
        '
        'cboImage_ThursdayID
        '
        Me.cboImage_ThursdayID.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboImage_ThursdayID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboImage_ThursdayID.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        Me.cboImage_ThursdayID.FormattingEnabled = True
        Me.cboImage_ThursdayID.Location = New System.Drawing.Point(357, 165)
        Me.cboImage_ThursdayID.Name = "cboImage_ThursdayID"
        Me.cboImage_ThursdayID.Size = New System.Drawing.Size(150, 20)
        Me.cboImage_ThursdayID.Sorted = True
        Me.cboImage_ThursdayID.TabIndex = 17
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(338, 116)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(17, 12)
        Me.Label19.TabIndex = 50
        Me.Label19.Text = "火"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(338, 168)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(17, 12)
        Me.Label20.TabIndex = 51
        Me.Label20.Text = "木"
        '
        'DigitalToolTip
        '
        Me.DigitalToolTip.AutoPopDelay = 20000
        Me.DigitalToolTip.InitialDelay = 500
        Me.DigitalToolTip.IsBalloon = True
        Me.DigitalToolTip.ReshowDelay = 100
        Me.DigitalToolTip.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label37)
        Me.GroupBox1.Controls.Add(Me.Label38)
        Me.GroupBox1.Controls.Add(Me.chkSecond1)
        Me.GroupBox1.Controls.Add(Me.chkSecond2)
        Me.GroupBox1.Controls.Add(Me.Label36)
        Me.GroupBox1.Controls.Add(Me.chkColon1)
        Me.GroupBox1.Controls.Add(Me.Label34)
        Me.GroupBox1.Controls.Add(Me.Label35)
        Me.GroupBox1.Controls.Add(Me.chkMinute1)
        Me.GroupBox1.Controls.Add(Me.chkMinute2)
        Me.GroupBox1.Controls.Add(Me.Label33)
        Me.GroupBox1.Controls.Add(Me.chkColon2)
        Me.GroupBox1.Controls.Add(Me.Label31)
        Me.GroupBox1.Controls.Add(Me.Label32)
        Me.GroupBox1.Controls.Add(Me.chkHour1)
        Me.GroupBox1.Controls.Add(Me.chkHour2)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.chkDay1)
        Me.GroupBox1.Controls.Add(Me.chkDay2)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.chkSlash2)
        Me.GroupBox1.Controls.Add(Me.chkMonth1)
        Me.GroupBox1.Controls.Add(Me.chkMonth2)
        Me.GroupBox1.Controls.Add(Me.chkSlash1)
        Me.GroupBox1.Controls.Add(Me.chkYear1)
        Me.GroupBox1.Controls.Add(Me.chkYear2)
        Me.GroupBox1.Controls.Add(Me.chkYear3)
        Me.GroupBox1.Controls.Add(Me.chkYear4)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 375)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(495, 54)
        Me.GroupBox1.TabIndex = 57
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "表示設定"
        Me.DigitalToolTip.SetToolTip(Me.GroupBox1, "カレンダーと、デジタル時刻の表示桁数を" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "設定してください。")
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label37.Location = New System.Drawing.Point(443, 35)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(14, 12)
        Me.Label37.TabIndex = 41
        Me.Label37.Text = "Ｓ"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label38.Location = New System.Drawing.Point(422, 35)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(14, 12)
        Me.Label38.TabIndex = 40
        Me.Label38.Text = "Ｓ"
        '
        'chkSecond1
        '
        Me.chkSecond1.AutoSize = True
        Me.chkSecond1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkSecond1.Location = New System.Drawing.Point(442, 18)
        Me.chkSecond1.Name = "chkSecond1"
        Me.chkSecond1.Size = New System.Drawing.Size(15, 14)
        Me.chkSecond1.TabIndex = 39
        Me.chkSecond1.UseVisualStyleBackColor = True
        '
        'chkSecond2
        '
        Me.chkSecond2.AutoSize = True
        Me.chkSecond2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkSecond2.Location = New System.Drawing.Point(421, 18)
        Me.chkSecond2.Name = "chkSecond2"
        Me.chkSecond2.Size = New System.Drawing.Size(15, 14)
        Me.chkSecond2.TabIndex = 38
        Me.chkSecond2.UseVisualStyleBackColor = True
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label36.Location = New System.Drawing.Point(404, 35)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(11, 12)
        Me.Label36.TabIndex = 37
        Me.Label36.Text = "："
        '
        'chkColon1
        '
        Me.chkColon1.AutoSize = True
        Me.chkColon1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkColon1.Location = New System.Drawing.Point(337, 18)
        Me.chkColon1.Name = "chkColon1"
        Me.chkColon1.Size = New System.Drawing.Size(15, 14)
        Me.chkColon1.TabIndex = 36
        Me.chkColon1.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label34.Location = New System.Drawing.Point(386, 35)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(8, 12)
        Me.Label34.TabIndex = 35
        Me.Label34.Text = "Ｉ"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label35.Location = New System.Drawing.Point(357, 35)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(16, 12)
        Me.Label35.TabIndex = 34
        Me.Label35.Text = "Ｍ"
        '
        'chkMinute1
        '
        Me.chkMinute1.AutoSize = True
        Me.chkMinute1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkMinute1.Location = New System.Drawing.Point(379, 18)
        Me.chkMinute1.Name = "chkMinute1"
        Me.chkMinute1.Size = New System.Drawing.Size(15, 14)
        Me.chkMinute1.TabIndex = 33
        Me.chkMinute1.UseVisualStyleBackColor = True
        '
        'chkMinute2
        '
        Me.chkMinute2.AutoSize = True
        Me.chkMinute2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkMinute2.Location = New System.Drawing.Point(358, 18)
        Me.chkMinute2.Name = "chkMinute2"
        Me.chkMinute2.Size = New System.Drawing.Size(15, 14)
        Me.chkMinute2.TabIndex = 32
        Me.chkMinute2.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label33.Location = New System.Drawing.Point(341, 35)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(11, 12)
        Me.Label33.TabIndex = 31
        Me.Label33.Text = "："
        '
        'chkColon2
        '
        Me.chkColon2.AutoSize = True
        Me.chkColon2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkColon2.Location = New System.Drawing.Point(401, 18)
        Me.chkColon2.Name = "chkColon2"
        Me.chkColon2.Size = New System.Drawing.Size(15, 14)
        Me.chkColon2.TabIndex = 30
        Me.chkColon2.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label31.Location = New System.Drawing.Point(317, 35)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(14, 12)
        Me.Label31.TabIndex = 29
        Me.Label31.Text = "Ｈ"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label32.Location = New System.Drawing.Point(296, 35)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(14, 12)
        Me.Label32.TabIndex = 28
        Me.Label32.Text = "Ｈ"
        '
        'chkHour1
        '
        Me.chkHour1.AutoSize = True
        Me.chkHour1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkHour1.Location = New System.Drawing.Point(316, 18)
        Me.chkHour1.Name = "chkHour1"
        Me.chkHour1.Size = New System.Drawing.Size(15, 14)
        Me.chkHour1.TabIndex = 27
        Me.chkHour1.UseVisualStyleBackColor = True
        '
        'chkHour2
        '
        Me.chkHour2.AutoSize = True
        Me.chkHour2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkHour2.Location = New System.Drawing.Point(295, 18)
        Me.chkHour2.Name = "chkHour2"
        Me.chkHour2.Size = New System.Drawing.Size(15, 14)
        Me.chkHour2.TabIndex = 26
        Me.chkHour2.UseVisualStyleBackColor = True
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label29.Location = New System.Drawing.Point(217, 35)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(14, 12)
        Me.Label29.TabIndex = 25
        Me.Label29.Text = "Ｄ"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label30.Location = New System.Drawing.Point(196, 35)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(14, 12)
        Me.Label30.TabIndex = 24
        Me.Label30.Text = "Ｄ"
        '
        'chkDay1
        '
        Me.chkDay1.AutoSize = True
        Me.chkDay1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkDay1.Location = New System.Drawing.Point(216, 18)
        Me.chkDay1.Name = "chkDay1"
        Me.chkDay1.Size = New System.Drawing.Size(15, 14)
        Me.chkDay1.TabIndex = 23
        Me.chkDay1.UseVisualStyleBackColor = True
        '
        'chkDay2
        '
        Me.chkDay2.AutoSize = True
        Me.chkDay2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkDay2.Location = New System.Drawing.Point(195, 18)
        Me.chkDay2.Name = "chkDay2"
        Me.chkDay2.Size = New System.Drawing.Size(15, 14)
        Me.chkDay2.TabIndex = 22
        Me.chkDay2.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label28.Location = New System.Drawing.Point(171, 35)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(17, 12)
        Me.Label28.TabIndex = 21
        Me.Label28.Text = "／"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label27.Location = New System.Drawing.Point(152, 35)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(16, 12)
        Me.Label27.TabIndex = 20
        Me.Label27.Text = "Ｍ"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label26.Location = New System.Drawing.Point(131, 35)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(16, 12)
        Me.Label26.TabIndex = 19
        Me.Label26.Text = "Ｍ"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label25.Location = New System.Drawing.Point(111, 35)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(17, 12)
        Me.Label25.TabIndex = 18
        Me.Label25.Text = "／"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label24.Location = New System.Drawing.Point(92, 35)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(13, 12)
        Me.Label24.TabIndex = 17
        Me.Label24.Text = "Ｙ"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label23.Location = New System.Drawing.Point(71, 35)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(13, 12)
        Me.Label23.TabIndex = 16
        Me.Label23.Text = "Ｙ"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label22.Location = New System.Drawing.Point(50, 35)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(13, 12)
        Me.Label22.TabIndex = 15
        Me.Label22.Text = "Ｙ"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label21.Location = New System.Drawing.Point(29, 35)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(13, 12)
        Me.Label21.TabIndex = 14
        Me.Label21.Text = "Ｙ"
        '
        'chkSlash2
        '
        Me.chkSlash2.AutoSize = True
        Me.chkSlash2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkSlash2.Location = New System.Drawing.Point(174, 18)
        Me.chkSlash2.Name = "chkSlash2"
        Me.chkSlash2.Size = New System.Drawing.Size(15, 14)
        Me.chkSlash2.TabIndex = 13
        Me.chkSlash2.UseVisualStyleBackColor = True
        '
        'chkMonth1
        '
        Me.chkMonth1.AutoSize = True
        Me.chkMonth1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkMonth1.Location = New System.Drawing.Point(153, 18)
        Me.chkMonth1.Name = "chkMonth1"
        Me.chkMonth1.Size = New System.Drawing.Size(15, 14)
        Me.chkMonth1.TabIndex = 12
        Me.chkMonth1.UseVisualStyleBackColor = True
        '
        'chkMonth2
        '
        Me.chkMonth2.AutoSize = True
        Me.chkMonth2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkMonth2.Location = New System.Drawing.Point(132, 18)
        Me.chkMonth2.Name = "chkMonth2"
        Me.chkMonth2.Size = New System.Drawing.Size(15, 14)
        Me.chkMonth2.TabIndex = 11
        Me.chkMonth2.UseVisualStyleBackColor = True
        '
        'chkSlash1
        '
        Me.chkSlash1.AutoSize = True
        Me.chkSlash1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkSlash1.Location = New System.Drawing.Point(111, 18)
        Me.chkSlash1.Name = "chkSlash1"
        Me.chkSlash1.Size = New System.Drawing.Size(15, 14)
        Me.chkSlash1.TabIndex = 10
        Me.chkSlash1.UseVisualStyleBackColor = True
        '
        'chkYear1
        '
        Me.chkYear1.AutoSize = True
        Me.chkYear1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkYear1.Location = New System.Drawing.Point(90, 18)
        Me.chkYear1.Name = "chkYear1"
        Me.chkYear1.Size = New System.Drawing.Size(15, 14)
        Me.chkYear1.TabIndex = 9
        Me.chkYear1.UseVisualStyleBackColor = True
        '
        'chkYear2
        '
        Me.chkYear2.AutoSize = True
        Me.chkYear2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkYear2.Location = New System.Drawing.Point(69, 18)
        Me.chkYear2.Name = "chkYear2"
        Me.chkYear2.Size = New System.Drawing.Size(15, 14)
        Me.chkYear2.TabIndex = 8
        Me.chkYear2.UseVisualStyleBackColor = True
        '
        'chkYear3
        '
        Me.chkYear3.AutoSize = True
        Me.chkYear3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkYear3.Location = New System.Drawing.Point(48, 18)
        Me.chkYear3.Name = "chkYear3"
        Me.chkYear3.Size = New System.Drawing.Size(15, 14)
        Me.chkYear3.TabIndex = 7
        Me.chkYear3.UseVisualStyleBackColor = True
        '
        'chkYear4
        '
        Me.chkYear4.AutoSize = True
        Me.chkYear4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkYear4.Location = New System.Drawing.Point(27, 18)
        Me.chkYear4.Name = "chkYear4"
        Me.chkYear4.Size = New System.Drawing.Size(15, 14)
        Me.chkYear4.TabIndex = 6
        Me.chkYear4.UseVisualStyleBackColor = True
        '
        'radZeroFormatType0
        '
        Me.radZeroFormatType0.AutoSize = True
        Me.radZeroFormatType0.Location = New System.Drawing.Point(144, 435)
        Me.radZeroFormatType0.Name = "radZeroFormatType0"
        Me.radZeroFormatType0.Size = New System.Drawing.Size(123, 16)
        Me.radZeroFormatType0.TabIndex = 58
        Me.radZeroFormatType0.TabStop = True
        Me.radZeroFormatType0.Text = "『０』を１０の位に付与"
        Me.radZeroFormatType0.UseVisualStyleBackColor = True
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(7, 437)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(108, 12)
        Me.Label39.TabIndex = 59
        Me.Label39.Text = "数値が一桁のとき・・・"
        '
        'radZeroFormatType1
        '
        Me.radZeroFormatType1.AutoSize = True
        Me.radZeroFormatType1.Location = New System.Drawing.Point(273, 435)
        Me.radZeroFormatType1.Name = "radZeroFormatType1"
        Me.radZeroFormatType1.Size = New System.Drawing.Size(123, 16)
        Me.radZeroFormatType1.TabIndex = 60
        Me.radZeroFormatType1.TabStop = True
        Me.radZeroFormatType1.Text = "『　』を１０の位に付与"
        Me.radZeroFormatType1.UseVisualStyleBackColor = True
        '
        'radZeroFormatType2
        '
        Me.radZeroFormatType2.AutoSize = True
        Me.radZeroFormatType2.Location = New System.Drawing.Point(402, 435)
        Me.radZeroFormatType2.Name = "radZeroFormatType2"
        Me.radZeroFormatType2.Size = New System.Drawing.Size(102, 16)
        Me.radZeroFormatType2.TabIndex = 60
        Me.radZeroFormatType2.TabStop = True
        Me.radZeroFormatType2.Text = "１０の位は詰める"
        Me.radZeroFormatType2.UseVisualStyleBackColor = True
        '
        'btnAddLayer
        '
        Me.btnAddLayer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAddLayer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddLayer.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnAddLayer.ForeColor = System.Drawing.SystemColors.Control
        Me.btnAddLayer.Image = My.Resources.Resources.layer_new
        Me.btnAddLayer.Location = New System.Drawing.Point(15, 9)
        Me.btnAddLayer.Name = "btnAddLayer"
        Me.btnAddLayer.Size = New System.Drawing.Size(12, 12)
        Me.btnAddLayer.TabIndex = 61
        Me.DigitalToolTip.SetToolTip(Me.btnAddLayer, "デジタル定義を新規作成します。")
        Me.btnAddLayer.UseVisualStyleBackColor = True
        '
        'btnDeleteLayer
        '
        Me.btnDeleteLayer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDeleteLayer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteLayer.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDeleteLayer.ForeColor = System.Drawing.SystemColors.Control
        Me.btnDeleteLayer.Image = My.Resources.Resources.layer_delete
        Me.btnDeleteLayer.Location = New System.Drawing.Point(33, 9)
        Me.btnDeleteLayer.Name = "btnDeleteLayer"
        Me.btnDeleteLayer.Size = New System.Drawing.Size(12, 12)
        Me.btnDeleteLayer.TabIndex = 62
        Me.DigitalToolTip.SetToolTip(Me.btnDeleteLayer, "選択したデジタル定義を削除します。")
        Me.btnDeleteLayer.UseVisualStyleBackColor = True
        '
        'frmDigital
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(519, 459)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.cboImage_SundayID)
        Me.Controls.Add(Me.btnAddLayer)
        Me.Controls.Add(Me.btnDeleteLayer)
        Me.Controls.Add(Me.radZeroFormatType0)
        Me.Controls.Add(Me.radZeroFormatType1)
        Me.Controls.Add(Me.radZeroFormatType2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.cboImage_MondayID)
        Me.Controls.Add(Me.cboImage_WednesdayID)
        Me.Controls.Add(Me.cboImage_FridayID)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.cboImage_TuesdayID)
        Me.Controls.Add(Me.cboImage_SaturdayID)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.cboImage_ThursdayID)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.cboImage_0ID)
        Me.Controls.Add(Me.picImage)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.cboImage_4ID)
        Me.Controls.Add(Me.cboImage_SlashID)
        Me.Controls.Add(Me.cboImage_6ID)
        Me.Controls.Add(Me.cboImage_8ID)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.cboImage_2ID)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cboImage_5ID)
        Me.Controls.Add(Me.cboImage_3ID)
        Me.Controls.Add(Me.cboImage_ColonID)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cboImage_DotID)
        Me.Controls.Add(Me.cboImage_9ID)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cboImage_1ID)
        Me.Controls.Add(Me.cboImage_7ID)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lstDigitalID)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDigital"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "デジタル定義"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.mnuList.ResumeLayout(False)
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents lstDigitalID As System.Windows.Forms.ListBox
    Friend WithEvents mnuList As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuChn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboImage_1ID As System.Windows.Forms.ComboBox
    Friend WithEvents cboImage_3ID As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboImage_5ID As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboImage_7ID As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboImage_9ID As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboImage_DotID As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboImage_ColonID As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cboImage_2ID As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cboImage_4ID As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cboImage_6ID As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cboImage_8ID As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cboImage_SlashID As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cboImage_0ID As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents picImage As System.Windows.Forms.PictureBox
    Friend WithEvents cboImage_SundayID As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cboImage_MondayID As System.Windows.Forms.ComboBox
    Friend WithEvents cboImage_WednesdayID As System.Windows.Forms.ComboBox
    Friend WithEvents cboImage_FridayID As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cboImage_TuesdayID As System.Windows.Forms.ComboBox
    Friend WithEvents cboImage_SaturdayID As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cboImage_ThursdayID As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents DigitalToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents chkSlash2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkMonth1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkMonth2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSlash1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkYear1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkYear2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkYear3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkYear4 As System.Windows.Forms.CheckBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents chkHour1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkHour2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents chkDay1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDay2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents chkSecond1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSecond2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents chkColon1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents chkMinute1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkMinute2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents chkColon2 As System.Windows.Forms.CheckBox
    Friend WithEvents radZeroFormatType0 As System.Windows.Forms.RadioButton
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents radZeroFormatType1 As System.Windows.Forms.RadioButton
    Friend WithEvents radZeroFormatType2 As System.Windows.Forms.RadioButton
    Friend WithEvents btnAddLayer As System.Windows.Forms.Button
    Friend WithEvents btnDeleteLayer As System.Windows.Forms.Button
End Class
End Namespace
