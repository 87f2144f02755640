Namespace SkinMaker.Tests
''' <summary>Job 7: the display period of a layer (frmSetTime).</summary>
Public Class PeriodTests
    ''' <summary>
    ''' Each radio button is checked before its field is set, which switches that part from none to
    ''' a value. week is an index into cboWeek.
    ''' </summary>
    Private Shared Sub Fill(ByVal f As frmSetTime, ByVal month As String, ByVal day As String, ByVal week As Integer, ByVal hour As String, ByVal minute As String)
        f.radMonth.Checked = True : f.txtMonth.Text = month
        f.radDay.Checked = True : f.txtDay.Text = day
        f.radWeek.Checked = True : f.cboWeek.SelectedIndex = week
        f.radHour.Checked = True : f.txtHour.Text = hour
        f.radMinute.Checked = True : f.txtMinute.Text = minute
    End Sub

    <Fact>
    Public Sub StartAndEndAreSetAndKeptWithTheLayer()
        Ui.Run(Sub()
                   Ui.StartWith("dial")
                   Ui.AddLayer("face")
                   Ui.Answer(Of frmSetTime)(Sub(f)
                                                ' Week index 2 shows as (月) and is stored as 1 (see
                                                ' below): the stored week is the index minus one.
                                                Fill(f, "12", "24", 2, "18", "30")
                                                f.btnOK.PerformClick()
                                            End Sub)
                   SkinSetting.btnTimeStart.PerformClick()
                   Ui.Answer(Of frmSetTime)(Sub(f)
                                                ' The end dialog opens with month set to none, so
                                                ' only the hour is given here.
                                                Assert.True(f.radMonthNothing.Checked)
                                                f.radHour.Checked = True
                                                f.txtHour.Text = "6"
                                                f.btnOK.PerformClick()
                                            End Sub)
                   SkinSetting.btnTimeEnd.PerformClick()
                   Assert.Equal("12/24 (月) 18:30", SkinSetting.lblLayerTimeStart.Text)
                   ' Parts left unset show as asterisks.
                   Assert.Equal("**/** (***) 6:**", SkinSetting.lblLayerTimeEnd.Text)
                   ' The preview's temporary layer takes the start and end hours before
                   ' saveSetting runs.
                   Assert.Equal({18, 6}, {frmPreview.TemporaryLayer.LayerTimeStart, frmPreview.TemporaryLayer.LayerTimeEnd})
                   ' saveSetting copies the form into the layer's hasSkin entry, with -1 for each
                   ' part set to none.
                   SkinSetting.saveSetting()
                   Dim face As SkinStructure = SkinSetting.hasSkin("face")
                   ' Start is 12, 24, week index 2 less one, 18 and 30. End has only hour 6, and
                   ' every other part is -1.
                   Assert.Equal({12, 24, 1, 18, 30, -1, -1, -1, 6, -1},
                                {face.LayerTimeStartMonth, face.LayerTimeStartDay, face.LayerTimeStartWeek, face.LayerTimeStart, face.LayerTimeStartMinute,
                                 face.LayerTimeEndMonth, face.LayerTimeEndDay, face.LayerTimeEndWeek, face.LayerTimeEnd, face.LayerTimeEndMinute})
               End Sub)
    End Sub

    ''' <summary>Each value out of its range, or not a number, keeps the dialog open with a message.</summary>
    <Fact>
    Public Sub OutOfRangeValuesAreRefused()
        Ui.Run(Sub()
                   Ui.StartWith("dial")
                   Ui.AddLayer("face")
                   ' Each row breaks one rule in turn: month 13, month 0, day 32, week index 0,
                   ' hour 24, minute 60, and a day that is not a number.
                   Dim bad()() As String = {New String() {"13", "1", "1", "0", "0"}, New String() {"0", "1", "1", "0", "0"},
                                           New String() {"1", "32", "1", "0", "0"}, New String() {"1", "1", "0", "0", "0"},
                                           New String() {"1", "1", "1", "24", "0"}, New String() {"1", "1", "1", "0", "60"},
                                           New String() {"1", "x", "1", "0", "0"}}
                   Ui.Answer(Of frmSetTime)(Sub(f)
                                                ' OK on bad input keeps the dialog open, so Ui.Steps
                                                ' runs one action per round while it stays shown.
                                                ' Each action first checks that it is still visible.
                                                Dim steps As New List(Of Action)
                                                For Each values As String() In bad
                                                    steps.Add(Sub()
                                                                  Assert.True(f.Visible)
                                                                  Fill(f, values(0), values(1), CInt(values(2)), values(3), values(4))
                                                                  ' The OK answers the message that the bad row brings
                                                                  ' up.
                                                                  Ui.Answer(DialogResult.OK)
                                                                  f.btnOK.PerformClick()
                                                              End Sub)
                                                Next
                                                steps.Add(Sub()
                                                              Assert.True(f.Visible)
                                                              ' The last row holds the valid bounds (day 31, week
                                                              ' index 7, 23:59), so this OK closes the dialog.
                                                              Fill(f, "1", "31", 7, "23", "59")
                                                              f.btnOK.PerformClick()
                                                          End Sub)
                                                Ui.Steps(f, steps.ToArray())
                                            End Sub)
                   SkinSetting.btnTimeStart.PerformClick()
                   ' After the two form names, the messages follow the row order. The day x gives
                   ' the not-a-number message rather than a range message.
                   Assert.Equal({"frmName", "frmSetTime", "範囲外数値が入力されています" & vbCrLf & "有効数値範囲 [1-12]", "範囲外数値が入力されています" & vbCrLf & "有効数値範囲 [1-12]",
                                 "範囲外数値が入力されています" & vbCrLf & "有効数値範囲 [1-31]", "曜日が選択されていません",
                                 "範囲外数値が入力されています" & vbCrLf & "有効数値範囲 [0-23]", "範囲外数値が入力されています" & vbCrLf & "有効数値範囲 [0-59]",
                                 "数値以外が入力されています"}, Ui.Seen)
                   ' Week index 7 shows as (土).
                   Assert.Equal("1/31 (土) 23:59", SkinSetting.lblLayerTimeStart.Text)
               End Sub)
    End Sub
End Class
End Namespace
