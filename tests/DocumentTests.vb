''' <summary>
''' Drives Form1's new and edit panel, delete, sort and About button, and checks both the grid and
''' TableData.bin after each action. Every change is expected to rewrite the whole file: the group
''' line first, then one line per grid row in grid order. Each row line ends with the attachment
''' flag and an empty data field when no file is attached.
''' </summary>
Public Class DocumentTests
    Inherits FormTests

    <Fact>
    Sub New_CreateAddsTheRowAndRewritesTheFile_DatedOrUnlimited()
        Dim F As Form1 = Start("G|H", "A|1|01.01.2020|Unlimited|G|False|")
        F.btnNEW.PerformClick()
        F.tName.Text = "Visa"
        F.tSerial.Text = "V-1"
        ' Date literals are written month first while the table stores dd.MM.yyyy, so day and
        ' month swap places in the expected text.
        F.dIssued.Value = #1/2/2024#
        F.dExp.Value = #3/4/2030#
        F.Combo.SelectedItem = "H"
        F.btnCreateNew.PerformClick()
        F.btnNEW.PerformClick()
        F.tName.Text = "Card"
        ' With chkUnlim cleared the row is stored as Unlimited, and its issue date is expected to
        ' be today's.
        F.chkUnlim.Checked = False
        F.Combo.SelectedItem = "G"
        F.btnCreateNew.PerformClick()

        Assert.Equal({"A|1|01.01.2020|Unlimited|G", "Visa|V-1|02.01.2024|04.03.2030|H", "Card||" & Day(0) & "|Unlimited|G"}, Rows(F))
        Assert.Equal({"G|H", "A|1|01.01.2020|Unlimited|G|False|", "Visa|V-1|02.01.2024|04.03.2030|H|False|", "Card||" & Day(0) & "|Unlimited|G|False|"}, File.ReadAllLines(TableFile))
        Assert.False(F.PanelNewFile.Visible)
    End Sub

    <Fact>
    Sub New_WithoutNameOrGroup_SaysWhatIsMissingAndAddsNothing()
        Dim F As Form1 = Start("G", "A|1|01.01.2020|Unlimited|G|False|")
        ' There is one answer for each message box: Create with no name, then Create with a name
        ' but no group.
        Using A As New Answers(Sub(M) Press(M, "OK"), Sub(M) Press(M, "OK"))
            F.btnNEW.PerformClick()
            F.btnCreateNew.PerformClick()
            F.tName.Text = "Visa"
            F.btnCreateNew.PerformClick()
            Assert.Equal({"Enter the Name...", "Select group from list or create new if missing..."}, A.Messages)
        End Using
        Assert.Equal(1, F.DGV.Rows.Count)
        Assert.Equal(2, File.ReadAllLines(TableFile).Length)
    End Sub

    <Fact>
    Sub Edit_LoadsTheRowOrTheClickedRow_ApplyRewritesThatRow()
        Dim F As Form1 = Start("G|H", "A|1|01.01.2020|Unlimited|G|False|", "B|2|02.03.2021|04.05.2030|H|False|")
        ' Edit without a click loads the grid's current row, the first one. Row A is Unlimited, so
        ' chkUnlim is cleared.
        F.btnEdit.PerformClick()
        Assert.Equal("A", F.tName.Text)
        Assert.False(F.chkUnlim.Checked)
        Click(F.DGV, 0, 1)
        Assert.Equal({"B", "2", "H", "Apply changes"}, {F.tName.Text, F.tSerial.Text, F.Combo.SelectedItem, F.btnCreateNew.Text})
        Assert.Equal({#3/2/2021#, #5/4/2030#}, {F.dIssued.Value, F.dExp.Value})
        F.tName.Text = "B2"
        F.Combo.SelectedItem = "G"
        F.btnCreateNew.PerformClick()

        Assert.Equal({"A|1|01.01.2020|Unlimited|G", "B2|2|02.03.2021|04.05.2030|G"}, Rows(F))
        Assert.Equal("B2|2|02.03.2021|04.05.2030|G|False|", File.ReadAllLines(TableFile)(2))
    End Sub

    <Fact>
    Sub Delete_AsksFirst_YesRemovesTheRowAndRewritesTheFile_NoKeepsIt()
        Dim F As Form1 = Start("G", "A|1|01.01.2020|Unlimited|G|False|", "B|2|01.01.2020|Unlimited|G|False|")
        Click(F.DGV, 0, 1)
        ' The first Delete is refused and the second accepted, and both ask the same question.
        Using A As New Answers(Sub(M) Press(M, "No"), Sub(M) Press(M, "Yes"))
            F.btnDelete.PerformClick()
            Assert.Equal(2, F.DGV.Rows.Count)
            F.btnDelete.PerformClick()
            Assert.Equal({"Remove selected permanently?", "Remove selected permanently?"}, A.Messages)
        End Using
        Assert.Equal({"A|1|01.01.2020|Unlimited|G"}, Rows(F))
        Assert.Equal({"G", "A|1|01.01.2020|Unlimited|G|False|"}, File.ReadAllLines(TableFile))
    End Sub

    <Fact>
    Sub Sort_HeaderClickSortsTheRowsAndSavesThemInThatOrder()
        Dim F As Form1 = Start("G", "B|1|01.01.2020|Unlimited|G|False|", "C|2|01.01.2020|Unlimited|G|False|", "A|3|01.01.2020|Unlimited|G|False|")
        ' Row -1 is the header. Clicking column 0's header sorts by name ascending, and the file
        ' is rewritten in the new order.
        Click(F.DGV, 0, -1)
        Assert.Equal({"A", "B", "C"}, F.DGV.Rows.Cast(Of DataGridViewRow).Select(Function(R) R.Cells(0).Value))
        Assert.Equal({"G", "A|3|01.01.2020|Unlimited|G|False|", "B|1|01.01.2020|Unlimited|G|False|", "C|2|01.01.2020|Unlimited|G|False|"}, File.ReadAllLines(TableFile))
    End Sub

    <Fact>
    Sub Panel_XClosesIt_AboutShowsNameAndVersion()
        Dim F As Form1 = Start("G", "A|1|01.01.2020|Unlimited|G|False|")
        F.btnNEW.PerformClick()
        Assert.True(F.PanelNewFile.Visible)
        F.btnCancelNew.PerformClick()
        Assert.False(F.PanelNewFile.Visible)
        ' Closing the panel leaves Edit enabled.
        Assert.True(F.btnEdit.Enabled)
        Using A As New Answers(Sub(M) Press(M, "OK"))
            F.СправкаToolStripButton.PerformClick()
            Assert.StartsWith("ExpireDateMonitor" & vbNewLine & "Version 1.0.0" & vbNewLine, Assert.Single(A.Messages))
        End Using
    End Sub
End Class
