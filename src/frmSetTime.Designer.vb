Namespace SkinMaker
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSetTime
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.txtMonth = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDay = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtHour = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtMinute = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.radMonthNothing = New System.Windows.Forms.RadioButton()
        Me.radDayNothing = New System.Windows.Forms.RadioButton()
        Me.radHourNothing = New System.Windows.Forms.RadioButton()
        Me.radMinuteNothing = New System.Windows.Forms.RadioButton()
        Me.radMonth = New System.Windows.Forms.RadioButton()
        Me.radDay = New System.Windows.Forms.RadioButton()
        Me.radHour = New System.Windows.Forms.RadioButton()
        Me.radMinute = New System.Windows.Forms.RadioButton()
        Me.radWeek = New System.Windows.Forms.RadioButton()
        Me.radWeekNothing = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cboWeek = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.TimeToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblAtention = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtMonth
        '
        Me.txtMonth.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMonth.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMonth.Location = New System.Drawing.Point(229, 0)
        Me.txtMonth.Name = "txtMonth"
        Me.txtMonth.Size = New System.Drawing.Size(77, 19)
        Me.txtMonth.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Location = New System.Drawing.Point(3, 1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 17)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "月　指定"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDay
        '
        Me.txtDay.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDay.Location = New System.Drawing.Point(229, 0)
        Me.txtDay.Name = "txtDay"
        Me.txtDay.Size = New System.Drawing.Size(77, 19)
        Me.txtDay.TabIndex = 8
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Location = New System.Drawing.Point(3, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 17)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "日　指定"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtHour
        '
        Me.txtHour.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHour.Location = New System.Drawing.Point(229, 0)
        Me.txtHour.Name = "txtHour"
        Me.txtHour.Size = New System.Drawing.Size(77, 19)
        Me.txtHour.TabIndex = 10
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Location = New System.Drawing.Point(3, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 17)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "時　指定"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMinute
        '
        Me.txtMinute.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMinute.Location = New System.Drawing.Point(229, 0)
        Me.txtMinute.Name = "txtMinute"
        Me.txtMinute.Size = New System.Drawing.Size(77, 19)
        Me.txtMinute.TabIndex = 12
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Location = New System.Drawing.Point(3, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 17)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "分　指定"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancel
        '
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(246, 171)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 20)
        Me.btnCancel.TabIndex = 13
        Me.btnCancel.Text = "Cancel"
        Me.TimeToolTip.SetToolTip(Me.btnCancel, "設定せずにこのウィンドウを閉じます。")
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOK.Location = New System.Drawing.Point(165, 171)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 20)
        Me.btnOK.TabIndex = 14
        Me.btnOK.Text = "O K"
        Me.TimeToolTip.SetToolTip(Me.btnOK, "設定に問題がなければ、Ok を押してください。")
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'radMonthNothing
        '
        Me.radMonthNothing.AutoSize = True
        Me.radMonthNothing.Checked = True
        Me.radMonthNothing.Cursor = System.Windows.Forms.Cursors.Hand
        Me.radMonthNothing.Location = New System.Drawing.Point(89, 2)
        Me.radMonthNothing.Name = "radMonthNothing"
        Me.radMonthNothing.Size = New System.Drawing.Size(76, 16)
        Me.radMonthNothing.TabIndex = 15
        Me.radMonthNothing.TabStop = True
        Me.radMonthNothing.Text = "指定しない"
        Me.radMonthNothing.UseVisualStyleBackColor = True
        '
        'radDayNothing
        '
        Me.radDayNothing.AutoSize = True
        Me.radDayNothing.Checked = True
        Me.radDayNothing.Cursor = System.Windows.Forms.Cursors.Hand
        Me.radDayNothing.Location = New System.Drawing.Point(89, 0)
        Me.radDayNothing.Name = "radDayNothing"
        Me.radDayNothing.Size = New System.Drawing.Size(76, 16)
        Me.radDayNothing.TabIndex = 16
        Me.radDayNothing.TabStop = True
        Me.radDayNothing.Text = "指定しない"
        Me.radDayNothing.UseVisualStyleBackColor = True
        '
        'radHourNothing
        '
        Me.radHourNothing.AutoSize = True
        Me.radHourNothing.Checked = True
        Me.radHourNothing.Cursor = System.Windows.Forms.Cursors.Hand
        Me.radHourNothing.Location = New System.Drawing.Point(89, 0)
        Me.radHourNothing.Name = "radHourNothing"
        Me.radHourNothing.Size = New System.Drawing.Size(76, 16)
        Me.radHourNothing.TabIndex = 17
        Me.radHourNothing.TabStop = True
        Me.radHourNothing.Text = "指定しない"
        Me.radHourNothing.UseVisualStyleBackColor = True
        '
        'radMinuteNothing
        '
        Me.radMinuteNothing.AutoSize = True
        Me.radMinuteNothing.Checked = True
        Me.radMinuteNothing.Cursor = System.Windows.Forms.Cursors.Hand
        Me.radMinuteNothing.Location = New System.Drawing.Point(89, 0)
        Me.radMinuteNothing.Name = "radMinuteNothing"
        Me.radMinuteNothing.Size = New System.Drawing.Size(76, 16)
        Me.radMinuteNothing.TabIndex = 18
        Me.radMinuteNothing.TabStop = True
        Me.radMinuteNothing.Text = "指定しない"
        Me.radMinuteNothing.UseVisualStyleBackColor = True
        '
        'radMonth
        '
        Me.radMonth.AutoSize = True
        Me.radMonth.Cursor = System.Windows.Forms.Cursors.Hand
        Me.radMonth.Location = New System.Drawing.Point(171, 2)
        Me.radMonth.Name = "radMonth"
        Me.radMonth.Size = New System.Drawing.Size(47, 16)
        Me.radMonth.TabIndex = 19
        Me.radMonth.Text = "指定"
        Me.radMonth.UseVisualStyleBackColor = True
        '
        'radDay
        '
        Me.radDay.AutoSize = True
        Me.radDay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.radDay.Location = New System.Drawing.Point(171, 0)
        Me.radDay.Name = "radDay"
        Me.radDay.Size = New System.Drawing.Size(47, 16)
        Me.radDay.TabIndex = 20
        Me.radDay.Text = "指定"
        Me.radDay.UseVisualStyleBackColor = True
        '
        'radHour
        '
        Me.radHour.AutoSize = True
        Me.radHour.Cursor = System.Windows.Forms.Cursors.Hand
        Me.radHour.Location = New System.Drawing.Point(171, 0)
        Me.radHour.Name = "radHour"
        Me.radHour.Size = New System.Drawing.Size(47, 16)
        Me.radHour.TabIndex = 21
        Me.radHour.Text = "指定"
        Me.radHour.UseVisualStyleBackColor = True
        '
        'radMinute
        '
        Me.radMinute.AutoSize = True
        Me.radMinute.Cursor = System.Windows.Forms.Cursors.Hand
        Me.radMinute.Location = New System.Drawing.Point(171, 0)
        Me.radMinute.Name = "radMinute"
        Me.radMinute.Size = New System.Drawing.Size(47, 16)
        Me.radMinute.TabIndex = 22
        Me.radMinute.Text = "指定"
        Me.radMinute.UseVisualStyleBackColor = True
        '
        'radWeek
        '
        Me.radWeek.AutoSize = True
        Me.radWeek.Cursor = System.Windows.Forms.Cursors.Hand
        Me.radWeek.Location = New System.Drawing.Point(171, 0)
        Me.radWeek.Name = "radWeek"
        Me.radWeek.Size = New System.Drawing.Size(47, 16)
        Me.radWeek.TabIndex = 26
        Me.radWeek.Text = "指定"
        Me.radWeek.UseVisualStyleBackColor = True
        '
        'radWeekNothing
        '
        Me.radWeekNothing.AutoSize = True
        Me.radWeekNothing.Checked = True
        Me.radWeekNothing.Cursor = System.Windows.Forms.Cursors.Hand
        Me.radWeekNothing.Location = New System.Drawing.Point(89, 0)
        Me.radWeekNothing.Name = "radWeekNothing"
        Me.radWeekNothing.Size = New System.Drawing.Size(76, 16)
        Me.radWeekNothing.TabIndex = 25
        Me.radWeekNothing.TabStop = True
        Me.radWeekNothing.Text = "指定しない"
        Me.radWeekNothing.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Location = New System.Drawing.Point(3, 1)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 17)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = "曜日　指定"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboWeek
        '
        Me.cboWeek.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboWeek.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboWeek.FormattingEnabled = True
        Me.cboWeek.Items.AddRange(New Object() {"", "日", "月", "火", "水", "木", "金", "土"})
        Me.cboWeek.Location = New System.Drawing.Point(229, 0)
        Me.cboWeek.Name = "cboWeek"
        Me.cboWeek.Size = New System.Drawing.Size(80, 20)
        Me.cboWeek.TabIndex = 27
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.radMonth)
        Me.Panel1.Controls.Add(Me.radMonthNothing)
        Me.Panel1.Controls.Add(Me.txtMonth)
        Me.Panel1.Location = New System.Drawing.Point(12, 40)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(309, 19)
        Me.Panel1.TabIndex = 28
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.txtDay)
        Me.Panel2.Controls.Add(Me.radDayNothing)
        Me.Panel2.Controls.Add(Me.radDay)
        Me.Panel2.Location = New System.Drawing.Point(12, 65)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(309, 19)
        Me.Panel2.TabIndex = 29
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.radWeekNothing)
        Me.Panel3.Controls.Add(Me.radWeek)
        Me.Panel3.Controls.Add(Me.cboWeek)
        Me.Panel3.Location = New System.Drawing.Point(12, 90)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(309, 19)
        Me.Panel3.TabIndex = 30
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.txtHour)
        Me.Panel4.Controls.Add(Me.radHourNothing)
        Me.Panel4.Controls.Add(Me.radHour)
        Me.Panel4.Location = New System.Drawing.Point(12, 115)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(309, 19)
        Me.Panel4.TabIndex = 29
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Label4)
        Me.Panel5.Controls.Add(Me.txtMinute)
        Me.Panel5.Controls.Add(Me.radMinuteNothing)
        Me.Panel5.Controls.Add(Me.radMinute)
        Me.Panel5.Location = New System.Drawing.Point(12, 140)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(309, 19)
        Me.Panel5.TabIndex = 31
        '
        'TimeToolTip
        '
        Me.TimeToolTip.AutoPopDelay = 20000
        Me.TimeToolTip.InitialDelay = 500
        Me.TimeToolTip.IsBalloon = True
        Me.TimeToolTip.ReshowDelay = 100
        Me.TimeToolTip.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'lblAtention
        '
        Me.lblAtention.AutoSize = True
        Me.lblAtention.Location = New System.Drawing.Point(10, 4)
        Me.lblAtention.Name = "lblAtention"
        Me.lblAtention.Size = New System.Drawing.Size(308, 24)
        Me.lblAtention.TabIndex = 32
        Me.lblAtention.Text = "レイヤーの有効表示時間を細かく指定できます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "24時間表示し続けたい場合は、ここで何も設定しないでください。"
        '
        'frmSetTime
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(333, 201)
        Me.Controls.Add(Me.lblAtention)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmSetTime"
        Me.Text = "時刻指定"
        Me.TimeToolTip.SetToolTip(Me, "レイヤーの有効表示時間を入力します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "月・日・曜日・時・分単位で指定できます。")
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtMonth As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDay As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtHour As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtMinute As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents radMonthNothing As System.Windows.Forms.RadioButton
    Friend WithEvents radDayNothing As System.Windows.Forms.RadioButton
    Friend WithEvents radHourNothing As System.Windows.Forms.RadioButton
    Friend WithEvents radMinuteNothing As System.Windows.Forms.RadioButton
    Friend WithEvents radMonth As System.Windows.Forms.RadioButton
    Friend WithEvents radDay As System.Windows.Forms.RadioButton
    Friend WithEvents radHour As System.Windows.Forms.RadioButton
    Friend WithEvents radMinute As System.Windows.Forms.RadioButton
    Friend WithEvents radWeek As System.Windows.Forms.RadioButton
    Friend WithEvents radWeekNothing As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboWeek As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents TimeToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents lblAtention As System.Windows.Forms.Label
End Class
End Namespace
