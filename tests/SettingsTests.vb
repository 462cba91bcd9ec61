''' <summary>
''' Sets the custom band through the Settings dialog and checks Settings.ini, the status labels and
''' the row colours after each save or cancel. The helper answers the settings window first, then
''' one colour dialog per colour passed, in the order they open.
''' </summary>
Public Class SettingsTests
    Inherits FormTests

    ''' <summary>Opens the Settings dialog through its button, lets Answer fill it in.</summary>
    Private Sub Settings(F As Form1, Answer As Action(Of frmSettings), ParamArray Colours() As Color)
        Dim S As frmSettings = Nothing
        ' This step runs first, on the settings window, and keeps S so that the colour steps can
        ' reach its ColorDialog.
        Dim Steps As New List(Of Action(Of Form)) From {Sub(W)
                                                            S = W
                                                            Answer(S)
                                                        End Sub}
        ' The colours passed must match the colour buttons the answer clicks. A colour dialog left
        ' without an answer is closed, which leaves the sample colour unchanged.
        For Each C As Color In Colours
            Steps.Add(Sub(W)
                          S.ColorDialog1.Color = C
                          Press(W, "OK")
                      End Sub)
        Next
        Using New Answers(Steps.ToArray)
            F.ToolStripButton1.PerformClick()
        End Using
    End Sub

    <Fact>
    Sub Settings_CustomBandSaved_RecoloursAndCountsOnlyThatBand_CancelChangesNothing()
        ' With 60 days, the rows 10 and 45 days ahead and the expired row fall in the band, while
        ' the rows 200 days ahead and Unlimited do not.
        Dim F As Form1 = Start("G", "A|1|01.01.2020|" & Day(10) & "|G|False|", "B|2|01.01.2020|" & Day(45) & "|G|False|",
                               "C|3|01.01.2020|" & Day(200) & "|G|False|", "D|4|01.01.2020|" & Day(-5) & "|G|False|",
                               "E|5|01.01.2020|Unlimited|G|False|")
        Settings(F, Sub(S)
                        S.chkCustom.Checked = True
                        S.tNoticeText.Text = "Due soon"
                        S.nDays.Value = 60
                        S.btnBackColor.PerformClick()
                        S.btnForeColor.PerformClick()
                        S.btnSave.PerformClick()
                    End Sub, Color.Navy, Color.Yellow)

        Assert.Equal({"IsCustomLabel=True", "CustomLabelText=Due soon", "CustomLabelNoticeDays=60",
                      "CustomLabelBackColor=0,0,128", "CustomLabelForeColor=255,255,0"}, File.ReadAllLines(SettingsFile))
        Assert.Equal({"Due soon: 3"}, F.StatusStrip1.Items.Cast(Of ToolStripItem).Where(Function(L) L.Visible AndAlso L.Name.EndsWith("Notice") AndAlso L.Name <> "TotalNotice").Select(Function(L) L.Text))
        For Each i As Integer In {0, 1, 3}
            ' Colours are compared as ARGB because a named Color such as Navy is not Equal to the
            ' same colour built from numbers.
            Assert.Equal({Color.Navy.ToArgb, Color.Yellow.ToArgb}, {F.DGV.Rows(i).DefaultCellStyle.BackColor.ToArgb, F.DGV.Rows(i).DefaultCellStyle.ForeColor.ToArgb})
        Next
        Assert.Equal(Color.White, F.DGV.Rows(2).DefaultCellStyle.BackColor)
        Assert.Equal(Color.White, F.DGV.Rows(4).DefaultCellStyle.BackColor)

        Settings(F, Sub(S)
                        Assert.Equal("Due soon", S.tNoticeText.Text)
                        S.chkCustom.Checked = False
                        S.btnSave.PerformClick()
                    End Sub)
        Assert.False(F.CustomNotice.Visible)
        Assert.All({F.UnlimitedNotice, F.OneYearNotice, F.OneMonthNotice, F.TwoWeeksNotice, F.ExpNotice}, Sub(L) Assert.True(L.Visible))
        ' With the custom band off, the row 10 days ahead is back in the two-week colours.
        Assert.Equal(F.TwoWeeksNotice.BackColor, F.DGV.Rows(0).DefaultCellStyle.BackColor)

        Dim Saved As String = File.ReadAllText(SettingsFile)
        Settings(F, Sub(S)
                        S.chkCustom.Checked = True
                        S.btnCancel.PerformClick()
                    End Sub)
        ' Cancel writes nothing, and the check box change never reaches Form1.
        Assert.Equal(Saved, File.ReadAllText(SettingsFile))
        Assert.False(F.CustomNotice.Visible)
    End Sub
End Class
