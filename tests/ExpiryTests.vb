''' <summary>
''' An expiry k days ahead is k - 1 whole days away from now, and today's is 0, as DateDiff counts
''' them from the present time.
''' </summary>
Public Class ExpiryTests
    Inherits FormTests

    <Fact>
    Sub StandardBands_ColourAndCountRowsAtTheirEdges()
        ' By the class rule these are past, then 0, 13, 14, 29, 30, 365 and 366 whole days away,
        ' so each pair straddles a band edge. Up to 13 days is two weeks, up to 29 is one month,
        ' up to 365 is one year, and 366 falls in no band.
        Dim Expiries() As String = {Day(-1), Day(0), Day(14), Day(15), Day(30), Day(31), Day(366), Day(367), "Unlimited"}
        Dim F As Form1 = Start({"G"}.Concat(Expiries.Select(Function(E) "D|1|01.01.2020|" & E & "|G|False|")).ToArray)
        Dim Bands() As ToolStripStatusLabel = {F.ExpNotice, F.TwoWeeksNotice, F.TwoWeeksNotice, F.OneMonthNotice, F.OneMonthNotice,
                                               F.OneYearNotice, F.OneYearNotice, Nothing, F.UnlimitedNotice}
        For i As Integer = 0 To Bands.Length - 1
            Dim Style As DataGridViewCellStyle = F.DGV.Rows(i).DefaultCellStyle
            ' A row in no band keeps white on black, while a banded row takes its status label's
            ' colours.
            Assert.Equal(If(Bands(i) Is Nothing, {Color.White, Color.Black}, {Bands(i).BackColor, Bands(i).ForeColor}), {Style.BackColor, Style.ForeColor})
        Next
        Assert.Equal({"Total:  9", "Unlimited:  1", "1 Year && Less:  2", "1 Month && Less:  2", "2 Weeks && Less:  2", "Expired:  1"},
                     {F.TotalNotice.Text, F.UnlimitedNotice.Text, F.OneYearNotice.Text, F.OneMonthNotice.Text, F.TwoWeeksNotice.Text, F.ExpNotice.Text})
        Assert.False(F.CustomNotice.Visible)
    End Sub

    <Fact>
    Sub CustomBand_FromSettingsIni_TakesRowsUpToItsDaysButNotUnlimited()
        ' The band takes rows up to 30 whole days away, so Day(31), 30 days off, is in and Day(32)
        ' is out. The expired row counts too, but the Unlimited row does not.
        File.WriteAllLines(SettingsFile, {"IsCustomLabel=True", "CustomLabelText=Soon", "CustomLabelNoticeDays=30", "CustomLabelBackColor=0,0,128", "CustomLabelForeColor=255,255,0"})
        Dim F As Form1 = Start("G", "A|1|01.01.2020|" & Day(-1) & "|G|False|", "B|1|01.01.2020|" & Day(31) & "|G|False|",
                               "C|1|01.01.2020|" & Day(32) & "|G|False|", "D|1|01.01.2020|Unlimited|G|False|")
        Assert.Equal({Color.FromArgb(0, 0, 128), Color.FromArgb(0, 0, 128), Color.White, Color.White}, F.DGV.Rows.Cast(Of DataGridViewRow).Select(Function(R) R.DefaultCellStyle.BackColor))
        Assert.Equal(Color.FromArgb(255, 255, 0), F.DGV.Rows(0).DefaultCellStyle.ForeColor)
        Assert.Equal("Soon: 2", F.CustomNotice.Text)
        Assert.True(F.CustomNotice.Visible)
        ' Showing the custom band hides the standard ones.
        Assert.False(F.ExpNotice.Visible)
    End Sub
End Class
