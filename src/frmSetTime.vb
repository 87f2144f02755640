' Edits a five-part schedule (month, day, weekday, hour, minute) that the caller passes in and
' reads back through the public string fields, where "-1" means the part is not specified. The
' fields should be set before the form loads, because Load copies them into paired radio buttons
' and inputs. OK checks each part, writes it back and sets DialogResult. The CheckedChanged
' handlers keep each input enabled only while its value radio is meant to be in use.
Namespace SkinMaker
Public Class frmSetTime

    ' セット用変数
    Public strScheduleMonth As String
    Public strScheduleDay As String
    ''' <summary>
    ''' Unlike the other fields, the weekday is stored as the combo index minus one, so the first
    ''' real item (index 1) is saved as "0" and index 0 is never accepted.
    ''' </summary>
    Public strScheduleWeek As String
    Public strScheduleHour As String
    Public strScheduleMinute As String

    ''' <summary>
    ''' For each part, "-1" checks the "not specified" radio and leaves the input as designed. Any
    ''' other value checks the value radio and fills the input, so "7" for the hour checks radHour
    ''' and puts "7" in txtHour. Both radios of a pair are set explicitly, and setting Checked
    ''' raises the CheckedChanged handlers below, which update each input's Enabled state.
    ''' </summary>
    Private Sub frmSetTime_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' スケジュール設定の読み込み
        If strScheduleMonth = "-1" Then
            radMonth.Checked = False
            radMonthNothing.Checked = True
        Else
            radMonth.Checked = True
            radMonthNothing.Checked = False
            txtMonth.Text = strScheduleMonth
        End If
        If strScheduleDay = "-1" Then
            radDay.Checked = False
            radDayNothing.Checked = True
        Else
            radDay.Checked = True
            radDayNothing.Checked = False
            txtDay.Text = strScheduleDay
        End If
        If strScheduleWeek = "-1" Then
            radWeek.Checked = False
            radWeekNothing.Checked = True
        Else
            radWeek.Checked = True
            radWeekNothing.Checked = False
            ' VB converts the string to a number before adding, so "3" selects index 4, the
            ' reverse of the minus one applied when the weekday is saved.
            cboWeek.SelectedIndex = strScheduleWeek + 1
        End If
        If strScheduleHour = "-1" Then
            radHour.Checked = False
            radHourNothing.Checked = True
        Else
            radHour.Checked = True
            radHourNothing.Checked = False
            txtHour.Text = strScheduleHour
        End If
        If strScheduleMinute = "-1" Then
            radMinute.Checked = False
            radMinuteNothing.Checked = True
        Else
            radMinute.Checked = True
            radMinuteNothing.Checked = False
            txtMinute.Text = strScheduleMinute
        End If

        ' ツールチップを表示するかどうか
        TimeToolTip.Active = SkinSetting.mnuToolTip.Checked

    End Sub

    ''' <summary>
    ''' Parts are checked in a fixed order: month, day, weekday, hour, minute. The first failure
    ''' shows a message, focuses the offending input and exits. Fields assigned earlier in the same
    ''' click keep their new values even when a later part fails.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' 「指定しない」が選択された場合
        If radMonthNothing.Checked = True Then
            strScheduleMonth = "-1"
        Else
            ' 月に数値が入力された場合
            If IsNumeric(txtMonth.Text) Then
                ' Both bounds are inclusive: 1 to 12. The value is compared as typed and stored as a
                ' whole number.
                If 1 <= CDbl(txtMonth.Text) And CDbl(txtMonth.Text) <= 12 Then
                    ' For example, "12.4" passes the check and is saved as "12", and "2.5" is
                    ' saved as "2" because CInt rounds halves to the nearest even number. The
                    ' Integer is converted implicitly when it is assigned to the String field.
                    strScheduleMonth = CInt(txtMonth.Text)
                Else
                    MsgBox("範囲外数値が入力されています" & vbCrLf & _
                           "有効数値範囲 [1-12]")
                    txtMonth.Focus()
                    Exit Sub
                End If
            Else
                MsgBox("数値以外が入力されています")
                txtMonth.Focus()
                Exit Sub
            End If
        End If

        ' 「指定しない」が選択された場合
        If radDayNothing.Checked = True Then
            strScheduleDay = "-1"
        Else
            ' 日に数値が入力された場合
            If IsNumeric(txtDay.Text) Then
                ' The day is limited to 1-31 on its own and is not checked against the chosen
                ' month, so month 2 with day 31 is accepted.
                If 1 <= CDbl(txtDay.Text) And CDbl(txtDay.Text) <= 31 Then
                    strScheduleDay = CInt(txtDay.Text)
                Else
                    MsgBox("範囲外数値が入力されています" & vbCrLf & _
                           "有効数値範囲 [1-31]")
                    txtDay.Focus()
                    Exit Sub
                End If
            Else
                MsgBox("数値以外が入力されています")
                txtDay.Focus()
                Exit Sub
            End If
        End If

        ' 「指定しない」が選択された場合
        If radWeekNothing.Checked = True Then
            strScheduleWeek = "-1"
        Else
            ' 曜日を選択している場合
            If 1 <= cboWeek.SelectedIndex Then
                strScheduleWeek = cboWeek.SelectedIndex - 1
            Else
                MsgBox("曜日が選択されていません")
                cboWeek.Focus()
                Exit Sub
            End If
        End If

        ' 「指定しない」が選択された場合
        If radHourNothing.Checked = True Then
            strScheduleHour = "-1"
        Else
            ' 時に数値が入力された場合
            If IsNumeric(txtHour.Text) Then
                ' Hours and minutes start at 0, while month and day start at 1.
                If 0 <= CDbl(txtHour.Text) And CDbl(txtHour.Text) <= 23 Then
                    strScheduleHour = CInt(txtHour.Text)
                Else
                    MsgBox("範囲外数値が入力されています" & vbCrLf & _
                           "有効数値範囲 [0-23]")
                    txtHour.Focus()
                    Exit Sub
                End If
            Else
                MsgBox("数値以外が入力されています")
                txtHour.Focus()
                Exit Sub
            End If
        End If

        ' 「指定しない」が選択された場合
        If radMinuteNothing.Checked = True Then
            strScheduleMinute = "-1"
        Else
            ' 分に数値が入力された場合
            If IsNumeric(txtMinute.Text) Then
                If 0 <= CDbl(txtMinute.Text) And CDbl(txtMinute.Text) <= 59 Then
                    strScheduleMinute = CInt(txtMinute.Text)
                Else
                    MsgBox("範囲外数値が入力されています" & vbCrLf & _
                           "有効数値範囲 [0-59]")
                    txtMinute.Focus()
                    Exit Sub
                End If
            Else
                MsgBox("数値以外が入力されています")
                txtMinute.Focus()
                Exit Sub
            End If
        End If

        ' The dialog closes only here, once every part has passed; a failed check leaves it open.
        Me.DialogResult = DialogResult.OK


    End Sub

    ''' <summary>
    ''' CheckedChanged fires both when a radio becomes checked and when it becomes unchecked, and
    ''' these handlers set Enabled without looking at Checked. A disabled input keeps its text, but
    ''' OK ignores it while its "not specified" radio is checked.
    ''' </summary>
    Private Sub radMonthNothing_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radMonthNothing.CheckedChanged
        txtMonth.Enabled = False
    End Sub

    Private Sub radDayNothing_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radDayNothing.CheckedChanged
        txtDay.Enabled = False
    End Sub

    Private Sub radWeekNothing_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radWeekNothing.CheckedChanged
        cboWeek.Enabled = False
    End Sub

    Private Sub radHourNothing_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radHourNothing.CheckedChanged
        txtHour.Enabled = False
    End Sub

    Private Sub radMinuteNothing_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radMinuteNothing.CheckedChanged
        txtMinute.Enabled = False
    End Sub


    ''' <summary>
    ''' These handlers are the counterparts of the ones above: each re-enables the input that
    ''' belongs to its value radio, so OK can read and check what the user typed or selected.
    ''' </summary>
    Private Sub radMonth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radMonth.CheckedChanged
        txtMonth.Enabled = True
    End Sub

    Private Sub radDay_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radDay.CheckedChanged
        txtDay.Enabled = True
    End Sub

    Private Sub radWeek_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radWeek.CheckedChanged
        cboWeek.Enabled = True
    End Sub

    Private Sub radHour_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radHour.CheckedChanged
        txtHour.Enabled = True
    End Sub

    Private Sub radMinute_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radMinute.CheckedChanged
        txtMinute.Enabled = True
    End Sub

End Class
End Namespace
